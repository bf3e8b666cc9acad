' Reads and writes one slot's lane pattern in PLC data memory through a PLCTC instance, running
' each transfer as a chain of event callbacks rather than as one call. OmronReadPattern and
' OmronWritePattern work out the slot's word addresses into fields, then both begin with a
' three-word version read at 16100. mPLC_ReadDone stores each returned block into mPattern.
' mPLC_AfterReadDone and mPLC_AfterWriteDone choose the next address from the one just completed.
' Because mAction, mSlot, mPattern and the address cursors are shared by every callback, starting
' a second transfer before the first ends overwrites its state. Results are reported through
' GotPattern, GotPatternName or PatternSent.
Imports System.Threading
Imports PelviVia.MachineFunctions

Public Class PatternReadWritePLCTC

#Region "Enums"

    ''' <summary>
    ''' Tells mPLC_AfterReadDone which chain to follow. Reading walks the whole pattern.
    ''' ReadPatternName sets None, so the chain stops once the name arrives.
    ''' </summary>
    Private Enum CurrentAction
        Reading
        Writing
        None
    End Enum

#End Region

#Region "Variables"

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below receive its ReadDone, AfterReadDone,
    ''' ReadError and AfterWriteDone events; every transfer step depends on them.
    ''' </summary>
    Private WithEvents mPLC As PLCTC

    ''' <summary>
    ''' Set from each version read at 16100. While it is False, neither the read chain nor the write
    ''' chain goes past the version check. It is public, so callers can also set it.
    ''' </summary>
    Public PLC_MatchesBradatix As Boolean
    ''' <summary>
    ''' Decides whether per-zone mics values come from the PLC or are filled with FVPB.
    ''' OmronReadPattern refreshes it from settings, and the write path sets it from the pattern's
    ''' MicsPerLoadOnOff.
    ''' </summary>
    Private IsMicsPerBoardOn As Boolean = My.Settings.UseMicsPerLoad

    Private mAction As CurrentAction
    Private mCheckMachine As Boolean
    Private mPassword As Boolean
    Private mPattern As PatternMicsPerLoad
    Private mSlot As Integer
 
    ''' <summary>
    ''' Read cursors. Each starts at the slot's base address and moves forward as zones are read:
    ''' two words per start/stop pair, one word for the other fields. The matching ...DM fields keep
    ''' the base address.
    ''' </summary>
    Private mSFLeft As Integer
    Private mSFRight As Integer
    Private mSFLoads As Integer
    Private mSFSpeed As Integer
    Private mSFFootage As Integer
    Private mSRLeft As Integer
    Private mSRRight As Integer
    Private mSRLoads As Integer
    Private mSRSpeed As Integer
    Private mSRFootage As Integer
    Private mFMicsPerLoad As Integer
    Private mRMicsPerLoad As Integer
    Private mFBufferSpeed As Integer
    Private mRBufferSpeed As Integer
    Private mCheckRTravel As Boolean
    Private mWriteIndex As Integer
    Private mZeros As Boolean = False
    ''' <summary>
    ''' Base of the slot's 20-word name block, for example 15000 for slot 1 and 15040 for slot 3.
    ''' </summary>
    Private mPatternName As Integer
    ''' <summary>
    ''' Base of the slot's 20-word settings block, 1940 + (slot - 1) * 20, which is read in one
    ''' piece.
    ''' </summary>
    Private mInitialSettingsGrid As Integer
    Private mInitialSettingsToReadWrite As Integer
    ''' <summary>
    ''' Set to the same address as mInitialSettingsGrid, so the first settings word written is the
    ''' first one read back into CleanOilBoth.
    ''' </summary>
    Private mOperationMode As Integer
    Private OperationModeDM As Integer
    Private mPumpVolume As Integer
    Private mForwardDistance As Integer
    Private mLowerBufferBrsuhInReverse As Integer
    ''' <summary>
    ''' Fixed slot base addresses. Zone ranges are tested against these, for example mSFLeftDM to
    ''' mSFLeftDM + 28 for 15 start/stop pairs and mSFLoadsDM to mSFLoadsDM + 14 for 15 single
    ''' words.
    ''' </summary>
    Private mSFLeftDM As Integer
    Private mSFRightDM As Integer
    Private mSFLoadsDM As Integer
    Private mSRLoadsDM As Integer
    Private mSFSpeedDM As Integer
    Private mSRSpeedDM As Integer
    Private mSRLeftDM As Integer
    Private mSRRightDM As Integer
    Private mSRFootageDM As Integer
    Private mSFFootageDM As Integer
    Private mFMicsPerLoadDM As Integer
    Private mRMicsPerLoadDM As Integer
    Private mFBufferSpeedDM As Integer
    Private mRBufferSpeedDM As Integer
    Private mDateStampStartDM As Integer
    ''' <summary>
    ''' Taken once, when the instance is created. YearStr holds the last two digits of a four-digit
    ''' year.
    ''' </summary>
    Private MonthInt As Integer = Now.Month
    Private DayInt As Integer = Now.Day
    Private YearStr As String = Now.Year.ToString.Substring(2, 2)
    Private DateVals(2) As Integer
    Private mForwardCount As Integer = 0
    Private mReverseCount As Integer = 0
    ''' <summary>
    ''' These defaults are replaced by slot addresses at the start of each read or write.
    ''' </summary>
    Private mMicsPerLoadOnOff As Integer = 0
    Private mCleanerVolPercent As Integer = 1
    Private mCleanerRatioMainMix As Integer = 4
    Private mCleanerRatioBackEndMix As Integer = 4
    Private mCleanerRatioBackEndDistance As Integer = 59
    Private mTankSelection As Integer = 4
    Private mModel As MachineAndModel
    ''' <summary>
    ''' Addresses of single words, one per slot (9352 + slot - 1 and 9383 + slot - 1). They are
    ''' written only for the models in the long list of mPLC_AfterWriteDone.
    ''' </summary>
    Private mTankA_Volume As Integer
    Private mTankB_Volume As Integer

#End Region

#Region "Delegates"

    ''' <summary>
    ''' Signature matches mPLC.Write, so mPLC_AfterWriteDone can call the write through a delegate
    ''' instance.
    ''' </summary>
    Public Delegate Sub delWriteDMBlock(ByVal type As PLCTC.MemoryType, ByVal Initial As String, ByVal Length As Integer, ByVal Values() As Integer)

#End Region

#Region "Constructor"

    ''' <summary>
    ''' mModel is read only inside the event handlers, so setting it after the connection is made is
    ''' enough.
    ''' </summary>
    Public Sub New(model As MachineAndModel)

        InitializeOmron()

        mModel = model
    End Sub

    ''' <summary>
    ''' Creates the PLC connection from the Comm and PortStatus settings, and only when none exists
    ''' yet.
    ''' </summary>
    Private Sub InitializeOmron()
        If IsNothing(mPLC) Then
            Dim mComm As String = My.Settings.Comm
            Dim mPort As Integer = My.Settings.PortStatus
            mPLC = New PLCTC(mComm, mPort)
        End If
    End Sub

#End Region

#Region "Properties"

    Public Property TryCount As Integer

    ''' <summary>
    ''' Closes the port and drops the connection. Every PLC method here dereferences mPLC, so
    ''' nothing else may be called after this.
    ''' </summary>
    Public Sub Dispose()
        mPLC.ClosePort()
        mPLC = Nothing
    End Sub

#End Region

#Region "Events"

    ''' <summary>
    ''' Raised with 0, 1 or 2 to choose among continuing, re-reading the version, or stopping; see
    ''' PatternReadWrite_StartOver.
    ''' </summary>
    Private Event StartOver(ByVal Count As Integer)
    Public Event ContinueReadWrite(ByVal ContinueProcess As Boolean)

    Public Property Connected As Boolean
    Public Event GotError(ByVal msg As String)
    ''' <summary>
    ''' Raised once the last reverse zone has been read with an end footage of 0. mPattern.Loading
    ''' is False by then.
    ''' </summary>
    Public Event GotPattern(ByVal pattern As PatternMicsPerLoad, ByVal slot As Integer)
    ''' <summary>
    ''' Raised when a name-only read started by ReadPatternName finishes.
    ''' </summary>
    Public Event GotPatternName(ByVal pattern As PatternMicsPerLoad, ByVal slot As Integer)
    ''' <summary>
    ''' Raised after the date words are written, which ends the write chain.
    ''' </summary>
    Public Event PatternSent()
    Public Event PatternTimedOut()
    Public Event GotMicsPerBoardStatus(ByVal IsOn As Boolean)
    Public Event GotOperationMode(ByVal mode As Integer)
    Public Event GotSystemSetting(ByVal val As Integer, Initial As String)
    Public Event GotLaneMachineType(ByVal Val As Integer)
    Public Event GotRTravel(ByVal Val As Integer)
#End Region

#Region "Writing To PLC"

    ''' <summary>
    ''' Writes the slot number as one word at 00708, the same word ReadPatternNumber reads. Any
    ''' exception is dropped.
    ''' </summary>
    Public Sub SendSlotNumber(ByVal slot As Integer)
        Try
            Dim vals(0) As Integer
            vals(0) = slot
            mPLC.Write(PLCTC.MemoryType.DM, "00708", 1, vals)
        Catch ex As Exception
            'Do nothing.
        End Try
    End Sub

    ''' <summary>
    ''' Reads the first reverse-footage word of the slot, for example "D4745" for slot 2. This
    ''' address string carries a "D" prefix, unlike the plain numbers used elsewhere.
    ''' </summary>
    Public Sub ReadRTravel(ByVal slot As Integer)
        Dim DM As String = "D" & (4715 + (slot - 1) * 30).ToString
        mPLC.Read(PLCTC.MemoryType.DM, DM, 1)
    End Sub

    ''' <summary>
    ''' Reads the three version words. mPLC_ReadDone sets PLC_MatchesBradatix from them.
    ''' </summary>
    Public Sub ReadThoughtware()
        mPLC.Read(PLCTC.MemoryType.DM, "16100", 3)
    End Sub


    ''' <summary>
    ''' Sets a fresh pattern and mAction None before reading the 20 name words. mPLC_ReadDone then
    ''' fills in the name, and mPLC_AfterReadDone raises GotPatternName instead of reading on.
    ''' </summary>
    Public Sub ReadPatternName(ByVal slot As Integer)
        Try
            mSlot = slot
            mAction = CurrentAction.None
            mPatternName = 15000 + (mSlot - 1) * 20
            mPattern = New PatternMicsPerLoad
            mPLC.Read(PLCTC.MemoryType.DM, mPatternName.ToString, 20)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The result arrives through mPLC_ReadDone, which has no branch for this address.
    ''' </summary>
    Public Sub ReadPatternNumber()
        Try
            mPLC.Read(PLCTC.MemoryType.DM, "00708", 1)
        Catch ex As Exception
            'Do nothing
        End Try

    End Sub

    ''' <summary>
    ''' Encodes the name as exactly 20 hex words at the DM address given. Its completion starts the
    ''' write chain in mPLC_AfterWriteDone.
    ''' </summary>
    Private Sub WrtitePatternName(ByVal DM As String, ByVal PatternName As String)

        ' Dots become spaces, and the name is then cut to 40 characters. For example, "ABC.1"
        ' becomes "ABC 1".
        PatternName = PatternName.Replace(".", " ")
        If PatternName.Length > 40 Then
            While PatternName.Length > 40
                PatternName = PatternName.Remove(PatternName.Length - 1, 1)
            End While
        End If
        ' Pads with NUL characters to 40, so "ABC 1" gains 35 of them. When reading back,
        ' mPLC_ReadDone skips entries equal to vbNullChar.
        While PatternName.Length < 40
            PatternName = PatternName.Insert(PatternName.Length, vbNullChar)
        End While
        Dim newStr As String = Common.StringToHex(PatternName)

        ' The hex text is cut to 80 digits and split into 4-digit groups, one per word, so at most
        ' 20 words are written. NUL padding gives one digit per character, so zeros fill it to 80.
        While newStr.Length > 80
            newStr = newStr.Remove(newStr.Length - 1, 1)
        End While
        newStr = newStr.PadRight(80, "0"c)
        ' Always 80 / 4 = 20 after the trimming and padding above.
        Dim ints As Integer = newStr.Length / 4
        Dim vals(ints - 1) As String
        Dim IndexofVals As Integer = 0
        For StringIndex As Integer = 0 To newStr.Length - 1 Step 4
            vals(IndexofVals) = newStr.Substring(StringIndex, 4)
            IndexofVals += 1
        Next

        ' Writes 20 words at the slot's name address. The AfterWriteDone for this address starts
        ' the settings writes.
        mPLC.WriteStringInHex(PLCTC.MemoryType.DM, DM, ints, vals)

    End Sub

#End Region

#Region "SUBS"

    ''' <summary>
    ''' Starts a full read of one slot. Nothing is read here except the version. The rest follows
    ''' from mPLC_AfterReadDone, and each value is stored by mPLC_ReadDone.
    ''' </summary>
    Public Sub OmronReadPattern(ByVal slot As Integer)
        ' Read again on every call, so a changed setting takes effect on the next read.
        IsMicsPerBoardOn = My.Settings.UseMicsPerLoad

        mAction = CurrentAction.Reading
        mSlot = slot

        mPattern = New PatternMicsPerLoad
        mPattern.Loading = True

        mAction = CurrentAction.Reading
        mCheckRTravel = False

        ' Cursor and base pairs start equal. Slot 3, for example, gives mSFLeft 2820, mSFLoads
        ' 5810, mSFSpeed 6860, mSFFootage 4760 and mFBufferSpeed 100.
        mSFLeft = 2700 + (mSlot - 1) * 60
        mSFRight = 2701 + (mSlot - 1) * 60
        mSFLoads = 5750 + (mSlot - 1) * 30
        mSFSpeed = 6800 + (mSlot - 1) * 30
        mSFFootage = 4700 + (mSlot - 1) * 30
        mSRLeft = 2730 + (mSlot - 1) * 60
        mSRRight = 2731 + (mSlot - 1) * 60
        mSRLoads = 5765 + (mSlot - 1) * 30
        mSRSpeed = 6815 + (mSlot - 1) * 30
        mSRFootage = 4715 + (mSlot - 1) * 30
        mFMicsPerLoad = 950 + (mSlot - 1) * 30
        mRMicsPerLoad = 965 + (mSlot - 1) * 30
        mFBufferSpeed = 40 + (mSlot - 1) * 30
        mRBufferSpeed = 55 + (mSlot - 1) * 30

        mSFLeftDM = 2700 + (mSlot - 1) * 60
        mSFRightDM = 2701 + (mSlot - 1) * 60
        mSFLoadsDM = 5750 + (mSlot - 1) * 30
        mSFSpeedDM = 6800 + (mSlot - 1) * 30
        mSFFootageDM = 4700 + (mSlot - 1) * 30
        mSRLeftDM = 2730 + (mSlot - 1) * 60
        mSRRightDM = 2731 + (mSlot - 1) * 60
        mSRLoadsDM = 5765 + (mSlot - 1) * 30
        mSRSpeedDM = 6815 + (mSlot - 1) * 30
        mSRFootageDM = 4715 + (mSlot - 1) * 30
        mFMicsPerLoadDM = 950 + (mSlot - 1) * 30
        mRMicsPerLoadDM = 965 + (mSlot - 1) * 30
        mFBufferSpeedDM = 40 + (mSlot - 1) * 30
        mRBufferSpeedDM = 55 + (mSlot - 1) * 30
        ' Name and settings blocks use a stride of 20 words per slot. The cleaner ratios and tank
        ' selection sit at fixed offsets inside the settings block: +18, +19, +9 and +16.
        mPatternName = 15000 + (mSlot - 1) * 20
        mInitialSettingsGrid = 1940 + (mSlot - 1) * 20
        ' One word per slot, so slot 3 uses 7742 and 7772.
        mMicsPerLoadOnOff = 7740 + (mSlot - 1) * 1
        mCleanerVolPercent = 7770 + (mSlot - 1) * 1
        mCleanerRatioMainMix = 1958 + (mSlot - 1) * 20
        mCleanerRatioBackEndMix = 1959 + (mSlot - 1) * 20
        mCleanerRatioBackEndDistance = 1949 + (mSlot - 1) * 20
        mTankSelection = 1956 + (mSlot - 1) * 20

        Try
            ' Begins the chain. Exceptions raised at this point show a message box, but later
            ' steps run in event handlers that drop their own exceptions.
            mPLC.Read(PLCTC.MemoryType.DM, "16100", 3)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Starts writing a pattern into a slot. The addresses match the read path, so a pattern
    ''' written here reads back from the same words.
    ''' </summary>
    Public Sub OmronWritePattern(ByVal slot As Integer, ByVal pattern As PatternMicsPerLoad)
        mSlot = slot
        mAction = CurrentAction.Writing
        mPattern = pattern
        mWriteIndex = 0
        mCheckRTravel = False

        mSFLeft = 2700 + (mSlot - 1) * 60
        mSFRight = 2701 + (mSlot - 1) * 60
        mSFLoads = 5750 + (mSlot - 1) * 30
        mSFSpeed = 6800 + (mSlot - 1) * 30
        mSFFootage = 4700 + (mSlot - 1) * 30
        mSRLeft = 2730 + (mSlot - 1) * 60
        mSRRight = 2731 + (mSlot - 1) * 60
        mSRLoads = 5765 + (mSlot - 1) * 30
        mSRSpeed = 6815 + (mSlot - 1) * 30
        mSRFootage = 4715 + (mSlot - 1) * 30
        mFMicsPerLoad = 950 + (mSlot - 1) * 30
        mRMicsPerLoad = 965 + (mSlot - 1) * 30
        mFBufferSpeed = 40 + (mSlot - 1) * 30
        mRBufferSpeed = 55 + (mSlot - 1) * 30

        mSFLeftDM = 2700 + (mSlot - 1) * 60
        mSFRightDM = 2701 + (mSlot - 1) * 60
        mSFLoadsDM = 5750 + (mSlot - 1) * 30
        mSFSpeedDM = 6800 + (mSlot - 1) * 30
        mSFFootageDM = 4700 + (mSlot - 1) * 30
        mSRLeftDM = 2730 + (mSlot - 1) * 60
        mSRRightDM = 2731 + (mSlot - 1) * 60
        mSRLoadsDM = 5765 + (mSlot - 1) * 30
        mSRSpeedDM = 6815 + (mSlot - 1) * 30
        mSRFootageDM = 4715 + (mSlot - 1) * 30
        mPatternName = 15000 + (mSlot - 1) * 20
        mInitialSettingsGrid = 1940 + (mSlot - 1) * 20
        ' Settings-block offsets: +0 operation mode, +3 pump volume, +4 forward distance and +15
        ' lower buffer brush. These are the same offsets mPLC_ReadDone takes from values(0),
        ' values(3), values(4) and values(15).
        mOperationMode = 1940 + (mSlot - 1) * 20
        mPumpVolume = 1943 + (mSlot - 1) * 20
        mForwardDistance = 1944 + (mSlot - 1) * 20
        mLowerBufferBrsuhInReverse = 1955 + (mSlot - 1) * 20
        ' Date stamp base of three words per slot. The write chain sends the date to 23070, 23072
        ' and 23074.
        mDateStampStartDM = 9470 + (mSlot - 1) * 3
        DateVals(0) = MonthInt
        DateVals(1) = DayInt
        DateVals(2) = CType(YearStr, Integer)

        mFMicsPerLoadDM = 950 + (mSlot - 1) * 30
        mRMicsPerLoadDM = 965 + (mSlot - 1) * 30
        mFBufferSpeedDM = 40 + (mSlot - 1) * 30
        mRBufferSpeedDM = 55 + (mSlot - 1) * 30
        mMicsPerLoadOnOff = 7740 + (mSlot - 1) * 1
        mCleanerVolPercent = 7770 + (mSlot - 1) * 1
        mCleanerRatioMainMix = 1958 + (mSlot - 1) * 20
        mCleanerRatioBackEndMix = 1959 + (mSlot - 1) * 20
        mCleanerRatioBackEndDistance = 1949 + (mSlot - 1) * 20
        mTankSelection = 1956 + (mSlot - 1) * 20

        ' Slot 3, for example, gives 9354 and 9385.
        mTankA_Volume = 9352 + (mSlot - 1)
        mTankB_Volume = 9383 + (mSlot - 1)

        ' The pattern's own switch replaces the setting here. Later, in mPLC_AfterWriteDone, it
        ' decides whether zone mics are written from CommonData or filled with FVPB.
        If mPattern.MicsPerLoadOnOff = 1 Then
            IsMicsPerBoardOn = True
        Else
            IsMicsPerBoardOn = False
        End If

        ' Every write starts with the version read at 16100. The pattern itself is sent only from
        ' mPLC_AfterReadDone, and only when PLC_MatchesBradatix is True.
        mPLC.Read(PLCTC.MemoryType.DM, "16100", 3)


    End Sub

#End Region

#Region "Correct Pump Setting"
    ''' <summary>
    ''' Rounds a pump setting to a multiple of 5. A balloon is shown when the value is not one of
    ''' 30, 35, ... 55; BinarySearch on the sorted list returns a negative number then. Values
    ''' below 30 give 40, and values at or above 55 give 55.
    ''' </summary>
    Private Function CorrectPumnpSetting(ByVal Pumpsetting As Integer) As Integer
        ' Holds 30, 35, 40, 45, 50 and 55, which is ascending order as BinarySearch requires.
        Dim PosiblePumpSettings(5) As Integer
        Dim index As Integer = 0
        For Pump As Integer = 30 To 55 Step 5
            PosiblePumpSettings(index) = Pump
            index += 1
        Next
        Dim newPump As Integer
        ' A match returns the index. Any value not in the list returns a negative number.
        Dim search As Integer = Array.BinarySearch(PosiblePumpSettings, Pumpsetting)
        If search <= -1 Then
            Common.doBalloon("Pump Setting in PLC is Invalid. Rounded Value will be stored in BRADATIX", 4)
        End If

        If Pumpsetting < 30 Then
            newPump = 40
        ElseIf Pumpsetting >= 55 Then
            newPump = 55
        Else
            ' Rounds on the last digit. 43 ends in 3 and becomes 45, 47 becomes 45, 38 becomes 40
            ' and 31 becomes 30.
            Select Case CInt(Pumpsetting.ToString.Substring(Pumpsetting.ToString.Length - 1))
                Case 1, 6
                    Pumpsetting -= 1
                Case 2, 7
                    Pumpsetting -= 2
                Case 3, 8
                    Pumpsetting += 2
                Case 4, 9
                    Pumpsetting += 1

            End Select
            newPump = Pumpsetting

        End If

        Return newPump

    End Function

#End Region

#Region "PLC Read Write Callbacks"

    ''' <summary>
    ''' No further read is issued here, so an error ends the current chain with only this message.
    ''' </summary>
    Private Sub mPLC_ReadError(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLC.ReadError

        RaiseEvent GotError("Check Cable Connections")


    End Sub

    ''' <summary>
    ''' Chooses the next read after each completed one. Values are stored by mPLC_ReadDone. This
    ''' handler only compares the completed address with the slot addresses and moves the chain on.
    ''' </summary>
    Private Sub mPLC_AfterReadDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLC.AfterReadDone
        ' The reported address goes through Common.HexToInteger before it is compared with the
        ' decimal addresses held in the fields.
        Initial = Common.HexToInteger(Initial).ToString
        Try
            Dim initialDBL As Double = CType(Initial, Double)
            If initialDBL = 16100 Then
                ' The flag was just set by mPLC_ReadDone from the same version read.
                If PLC_MatchesBradatix Then
                    If mAction = CurrentAction.Reading Then
                        mPLC.Read(PLCTC.MemoryType.DM, mPatternName.ToString, 20)
                    Else
                        Try
                            ' Any action other than Reading takes this write branch. Dots are
                            ' replaced in the stored pattern too, so the name kept matches the
                            ' name written.
                            Dim PatternToWrite As String = mPattern.Pattern
                            PatternToWrite = PatternToWrite.Replace(".", " ")
                            mPattern.Pattern = PatternToWrite
                            WrtitePatternName(mPatternName.ToString, mPattern.Pattern)
                        Catch ex As Exception
                        End Try

                    End If
                Else
                    ' On a mismatch no further read or write is issued and no event is raised, so
                    ' the transfer ends with only the balloon.
                    Common.doBalloon("PLC version set in BRADATIX and PLC Version in Lane Machine do not match", 5)
                End If
            ElseIf initialDBL = mPatternName Then
                ' A name-only read stops here. A full read goes on to the 20-word settings block.
                If mAction = CurrentAction.None Then
                    RaiseEvent GotPatternName(mPattern, mSlot)
                Else
                    mPLC.Read(PLCTC.MemoryType.DM, mInitialSettingsGrid.ToString, 20)
                End If

            ElseIf initialDBL = mInitialSettingsGrid Then
                mPLC.Read(PLCTC.MemoryType.DM, mMicsPerLoadOnOff, 1)
            ElseIf initialDBL = mMicsPerLoadOnOff Then
                mPLC.Read(PLCTC.MemoryType.DM, mCleanerVolPercent, 1)
            ElseIf initialDBL = mCleanerVolPercent Then
                mPLC.Read(PLCTC.MemoryType.DM, mCleanerRatioMainMix, 1)
            ElseIf initialDBL = mCleanerRatioMainMix Then
                mPLC.Read(PLCTC.MemoryType.DM, mCleanerRatioBackEndMix, 1)

            ElseIf initialDBL = mCleanerRatioBackEndMix Then
                mPLC.Read(PLCTC.MemoryType.DM, mCleanerRatioBackEndDistance, 1)

            ElseIf initialDBL = mCleanerRatioBackEndDistance Then
                ' Reads the first reverse-footage word once, with mCheckRTravel still False, so
                ' that mPLC_ReadDone stores it as RTravel.
                mPLC.Read(PLCTC.MemoryType.DM, mSRFootage, 1)

            ElseIf initialDBL >= mSRFootageDM And initialDBL <= mSRFootageDM + 14 And mCheckRTravel = False Then
                mPLC.Read(PLCTC.MemoryType.DM, mSFLeft, 2)
                mCheckRTravel = True
            ElseIf initialDBL >= mSFLeftDM And initialDBL <= mSFLeftDM + 28 Then
                mPLC.Read(PLCTC.MemoryType.DM, mSFLoads, 1)
            ElseIf initialDBL >= mSFLoadsDM And initialDBL <= mSFLoadsDM + 14 Then
                mPLC.Read(PLCTC.MemoryType.DM, mSFSpeed, 1)
            ElseIf initialDBL >= mSFSpeedDM And initialDBL <= mSFSpeedDM + 14 Then
                mPLC.Read(PLCTC.MemoryType.DM, mSFFootage, 1)
            ElseIf initialDBL >= mSFFootageDM And initialDBL <= mSFFootageDM + 14 Then
                mPLC.Read(PLCTC.MemoryType.DM, mFMicsPerLoad, 1)
            ElseIf initialDBL >= mFMicsPerLoadDM And initialDBL <= mFMicsPerLoadDM + 14 Then
                mPLC.Read(PLCTC.MemoryType.DM, mFBufferSpeed, 1)
            ElseIf initialDBL >= mFBufferSpeedDM And initialDBL <= mFBufferSpeedDM + 14 Then
                ' Forward zones continue until the last zone's end footage equals Travel, which
                ' was read earlier from the settings block. Then the reverse zones begin at
                ' mSRLeft.
                If mPattern.Forwards((mPattern.Forwards.Count - 1)).EndFootage <> mPattern.Travel Then
                    mPLC.Read(PLCTC.MemoryType.DM, mSFLeft, 2)
                Else
                    mPLC.Read(PLCTC.MemoryType.DM, mSRLeft, 2)
                End If
            ElseIf initialDBL >= mSRLeftDM And initialDBL <= mSRLeftDM + 28 Then
                mPLC.Read(PLCTC.MemoryType.DM, mSRLoads, 1)
            ElseIf initialDBL >= mSRLoadsDM And initialDBL <= mSRLoadsDM + 14 Then
                mPLC.Read(PLCTC.MemoryType.DM, mSRSpeed, 1)
            ElseIf initialDBL >= mSRSpeedDM And initialDBL <= mSRSpeedDM + 14 Then
                mPLC.Read(PLCTC.MemoryType.DM, mSRFootage, 1)
            ElseIf initialDBL >= mSRFootageDM And initialDBL <= mSRFootageDM + 14 Then
                mPLC.Read(PLCTC.MemoryType.DM, mRMicsPerLoad, 1)
            ElseIf initialDBL >= mRMicsPerLoadDM And initialDBL <= mRMicsPerLoadDM + 14 Then


                mPLC.Read(PLCTC.MemoryType.DM, mRBufferSpeed, 1)
            ElseIf initialDBL >= mRBufferSpeedDM And initialDBL <= mRBufferSpeedDM + 14 Then
                ' Reverse zones continue until a zone ends at footage 0. The pattern is then
                ' complete and Loading is cleared before it is handed out.
                If mPattern.Reverses((mPattern.Reverses.Count - 1)).EndFootage <> 0 Then
                    mPLC.Read(PLCTC.MemoryType.DM, mSRLeft, 2)
                Else
                    mPattern.Loading = False
                    RaiseEvent GotPattern(mPattern, mSlot)
                End If
            End If
        Catch ex As Exception
            'Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Compares the three version words from the PLC with the version text for the machine type in
    ''' settings. The lengths are logged to the console.
    ''' </summary>
    Private Function IsThoughtwareMatched(PLCThoughtware As String) As Boolean
        Dim BradatixThoughtware As String = EnumToMachineVersion(My.Settings.MT)
        Console.WriteLine("Bradatix Length " & BradatixThoughtware.Length & " PLC " & PLCThoughtware.Length)
        ' String.Compare with no options is case-sensitive and uses the current culture, so only
        ' an exact text match gives 0.
        Dim Compare As Integer = String.Compare(PLCThoughtware, BradatixThoughtware)
        If Compare = 0 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Splits a buffer-speed word into its tank part and its speed part. It is the inverse of the
    ''' packing in mPLC_AfterWriteDone.
    ''' </summary>
    Private Function TankOrBufferSpeed(TankOrBuffer As TankOrBufferSpeedDM, DMVal As String) As String
        Dim val As String = ""

        ' Pads to four digits. For example, 203 becomes "0203", which gives tank "02" and speed
        ' "03". Values of four or more digits are used unpadded.
        Select Case DMVal.Length
            Case 1
                DMVal = "000" & DMVal
            Case 2
                DMVal = "00" & DMVal
            Case 3
                DMVal = "0" & DMVal
        End Select

        Select Case TankOrBuffer
            Case TankOrBufferSpeedDM.Tank
                val = DMVal.Substring(0, 2)
            Case TankOrBufferSpeedDM.BufferSpeed
                val = DMVal.Substring(2, 2)
        End Select

        Return val
    End Function

    ''' <summary>
    ''' Count 0 accepts the PLC and lets the caller continue, 1 reads the version again, and 2
    ''' rejects it. Any other count does nothing.
    ''' </summary>
    Private Sub PatternReadWrite_StartOver(Count As Integer) Handles Me.StartOver
        Select Case Count
            Case 0
                PLC_MatchesBradatix = True
                RaiseEvent ContinueReadWrite(True)
            Case 1
                ReadThoughtware()
            Case 2
                PLC_MatchesBradatix = False
                RaiseEvent ContinueReadWrite(False)
        End Select


    End Sub

    ''' <summary>
    ''' Stores the data from each completed read into mPattern, selected by address. Cursor fields
    ''' move forward here, so the next call from mPLC_AfterReadDone reads the next zone.
    ''' </summary>
    Private Sub mPLC_ReadDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String, ByVal message As String, ByVal values() As Integer, stringValue As String()) Handles mPLC.ReadDone

        Initial = Common.HexToInteger(Initial).ToString
        Dim initialDBL As Double = CType(Initial, Double)
        Console.WriteLine("InitialDBL " & initialDBL.ToString)
        ' stringValue holds the three version words as text, joined in order for comparison.
        If Initial = "16100" Then
            Dim PLCThoughtware As String = stringValue(0) & stringValue(1) & stringValue(2)

            If IsThoughtwareMatched(PLCThoughtware) Then
                PLC_MatchesBradatix = True

            Else
                PLC_MatchesBradatix = False
            End If

        ElseIf Initial = mPatternName.ToString Then
            ' Joins the 20 name words and skips any word equal to a NUL character. Dots become
            ' spaces, Common.CheckForLettersNumberSpaces is applied, and the result is trimmed.
            mCheckMachine = True
            Dim pattern As String = ""
            For StringIndex As Integer = 0 To 19
                If Not stringValue(StringIndex) = vbNullChar Then
                    pattern &= stringValue(StringIndex)
                End If
            Next
            Dim len As Integer = pattern.Length
            pattern = pattern.Replace(".", " ")
            Dim newstr As String = Common.CheckForLettersNumberSpaces(pattern)
            newstr = newstr.Trim
            mPattern.Pattern = newstr
        ElseIf initialDBL = mInitialSettingsGrid Then
            ' These offsets in the 20-word settings block match the words written in
            ' mPLC_AfterWriteDone: +0, +3, +4, +15 and +16.
            mPattern.CleanOilBoth = values(0)
            Try
                ' A setting that cannot be corrected falls back to 40. Forward and reverse mics
                ' use FVPB when per-board mics are off, so it must be set before the zones are
                ' read.
                Dim newVal As Integer = CorrectPumnpSetting(values(3))
                mPattern.FVPB = newVal
            Catch ex As Exception
                mPattern.FVPB = 40
            End Try

            mPattern.Travel = values(4)
            mPattern.LDSTravel = values(4)
            mPattern.AdvanceBufferDrop = values(15)
            mPattern.LDSAdvancedBufferDrop = values(15)
            mPattern.TankSelection = values(16)
            ' Replaces any notes with the slot number and the local date and time of the read.
            mPattern.Notes = "This Pattern read From Slot # " & mSlot & " In Lane Machine On " & Now.ToShortDateString & " " & Now.ToShortTimeString

        ElseIf initialDBL = mMicsPerLoadOnOff Then
            mPattern.MicsPerLoadOnOff = values(0)
        ElseIf initialDBL = mCleanerVolPercent Then
            mPattern.CleanerVolPercent = values(0)
        ElseIf initialDBL = mCleanerRatioMainMix Then
            mPattern.CleanerRatioMainMix = values(0)
        ElseIf initialDBL = mCleanerRatioBackEndMix Then

            mPattern.CleanerRatioBackEndMix = values(0)
        ElseIf initialDBL = mCleanerRatioBackEndDistance Then
            mPattern.CleanerRatioBackEndDistance = values(0)
        ElseIf initialDBL = mSRFootageDM And mCheckRTravel = False Then
            ' The word is stored in tenths. A raw 605, for example, becomes an RTravel of 61 after
            ' CInt rounding.
            mPattern.RTravel = CInt((values(0) / 10))
        ElseIf initialDBL >= mSFLeftDM And initialDBL <= mSFLeftDM + 28 Then
            ' Each start/stop pair opens a new zone. The zone is linked to the one before it, and
            ' the loads, speed, footage, mics and buffer branches below fill it in.
            mPattern.Forwards.Add()
            If mPattern.Forwards.Count > 1 Then
                mPattern.Forwards(mPattern.Forwards.Count - 1).PreviousLoadScreen = mPattern.Forwards(mPattern.Forwards.Count - 2)
            End If
            mPattern.Forwards(mPattern.Forwards.Count - 1).Start = values(0)
            ' The second word counts back from 40, so a raw 5 gives Stop 35.
            mPattern.Forwards(mPattern.Forwards.Count - 1).Stop = 40 - values(1)

            ' The cursor moves by two words for the next pair. mPLC_AfterReadDone reads from it if
            ' another forward zone follows.
            mSFLeft += 2
        ElseIf initialDBL >= mSRLeftDM And initialDBL <= mSRLeftDM + 28 Then
            mPattern.Reverses.Add()
            If mPattern.Reverses.Count > 1 Then
                mPattern.Reverses(mPattern.Reverses.Count - 1).PreviousLoadScreen = mPattern.Reverses(mPattern.Reverses.Count - 2)
            End If
            mPattern.Reverses(mPattern.Reverses.Count - 1).Start = values(0)
            mPattern.Reverses(mPattern.Reverses.Count - 1).Stop = 40 - values(1)

            mSRLeft += 2

        ElseIf initialDBL >= mSFLoadsDM And initialDBL <= mSFLoadsDM + 14 Then
            mPattern.Forwards((mPattern.Forwards.Count - 1)).Loads = values(0)
            ' A zone with no loads is given the fixed range 2 to 38.
            If mPattern.Forwards((mPattern.Forwards.Count - 1)).Loads = 0 Then
                mPattern.Forwards((mPattern.Forwards.Count - 1)).Start = 2
                mPattern.Forwards((mPattern.Forwards.Count - 1)).Stop = 38
            End If
            mSFLoads += 1
        ElseIf initialDBL >= mSRLoadsDM And initialDBL <= mSRLoadsDM + 14 Then
            mPattern.Reverses((mPattern.Reverses.Count - 1)).Loads = values(0)

            If mPattern.Reverses((mPattern.Reverses.Count - 1)).Loads = 0 Then
                mPattern.Reverses((mPattern.Reverses.Count - 1)).Start = 2
                mPattern.Reverses((mPattern.Reverses.Count - 1)).Stop = 38
            End If
            mSRLoads += 1
        ElseIf initialDBL >= mSFSpeedDM And initialDBL <= mSFSpeedDM + 14 Then
            mPattern.Forwards((mPattern.Forwards.Count - 1)).Speed = values(0)
            mSFSpeed += 1
        ElseIf initialDBL >= mSRSpeedDM And initialDBL <= mSRSpeedDM + 14 Then
            mPattern.Reverses((mPattern.Reverses.Count - 1)).Speed = values(0)
            mSRSpeed += 1
        ElseIf initialDBL >= mSFFootageDM And initialDBL <= mSFFootageDM + 14 Then
            ' Stored in tenths. A raw 425 gives 42.5.
            mPattern.Forwards((mPattern.Forwards.Count - 1)).EndFootage = CDbl(values(0) / 10)
            mSFFootage += 1
        ElseIf initialDBL >= mSRFootageDM And initialDBL <= mSRFootageDM + 14 Then
            mPattern.Reverses((mPattern.Reverses.Count - 1)).EndFootage = CDbl(values(0) / 10)
            mSRFootage += 1

        ElseIf initialDBL >= mFMicsPerLoadDM And initialDBL <= mFMicsPerLoadDM + 14 Then
            ' With per-board mics off, the PLC value is ignored and the zone copies FVPB.
            If IsMicsPerBoardOn Then
                mPattern.Forwards((mPattern.Forwards.Count - 1)).MicsPerLoad = values(0)
            Else
                mPattern.Forwards((mPattern.Forwards.Count - 1)).MicsPerLoad = mPattern.FVPB
            End If

            mFMicsPerLoad += 1

        ElseIf initialDBL >= mRMicsPerLoadDM And initialDBL <= mRMicsPerLoadDM + 14 Then
            If IsMicsPerBoardOn Then
                mPattern.Reverses((mPattern.Reverses.Count - 1)).MicsPerLoad = values(0)
            Else
                mPattern.Reverses((mPattern.Reverses.Count - 1)).MicsPerLoad = mPattern.FVPB
            End If

            mRMicsPerLoad += 1
        ElseIf initialDBL >= mFBufferSpeedDM And initialDBL <= mFBufferSpeedDM + 14 Then
            ' For the models in the first Case, the word is the buffer speed alone, and anything
            ' above 4 is stored as 3. Other models pack the tank and the speed into one word.
            Dim BS As String
            Select Case mModel
                Case MachineAndModel.WalkerF14, MachineAndModel.WalkerF15, MachineAndModel.WalkerF15A, MachineAndModel.WalkerF15C, MachineAndModel.FLEXF14, MachineAndModel.FLEXF15, MachineAndModel.FLEXF15A, MachineAndModel.FLEXF15C
                    BS = values(0).ToString
                    If CInt(BS) > 4 Then
                        mPattern.Forwards((mPattern.Forwards.Count - 1)).BufferSpeed = 3
                    Else
                        mPattern.Forwards((mPattern.Forwards.Count - 1)).BufferSpeed = values(0)
                    End If
                    mPattern.Forwards((mPattern.Forwards.Count - 1)).TankText = Common.GetTankText(mPattern.Forwards((mPattern.Forwards.Count - 1)).Tank)

                Case Else
                    ' A raw 203, for example, gives tank "02" and buffer speed "03".
                    Dim tank As String = TankOrBufferSpeed(TankOrBufferSpeedDM.Tank, values(0).ToString)
                    BS = TankOrBufferSpeed(TankOrBufferSpeedDM.BufferSpeed, values(0).ToString)
                    mPattern.Forwards((mPattern.Forwards.Count - 1)).BufferSpeed = BS
                    mPattern.Forwards((mPattern.Forwards.Count - 1)).Tank = tank
                    mPattern.Forwards((mPattern.Forwards.Count - 1)).TankText = Common.GetTankText(tank)
            End Select

            mFBufferSpeed += 1
        ElseIf initialDBL >= mRBufferSpeedDM And initialDBL <= mRBufferSpeedDM + 14 Then
            Dim BS As String = values(0).ToString
            Select Case mModel
                Case MachineAndModel.WalkerF14, MachineAndModel.WalkerF15, MachineAndModel.WalkerF15A, MachineAndModel.WalkerF15C, MachineAndModel.FLEXF14, MachineAndModel.FLEXF15, MachineAndModel.FLEXF15A, MachineAndModel.FLEXF15C
                    If CInt(BS) > 4 Then
                        mPattern.Reverses((mPattern.Reverses.Count - 1)).BufferSpeed = 3
                    Else
                        mPattern.Reverses((mPattern.Reverses.Count - 1)).BufferSpeed = values(0)
                    End If
                    mPattern.Reverses((mPattern.Reverses.Count - 1)).TankText = Common.GetTankText(mPattern.Reverses((mPattern.Reverses.Count - 1)).Tank)

                Case Else
                    Dim tank As String = TankOrBufferSpeed(TankOrBufferSpeedDM.Tank, values(0).ToString)
                    BS = TankOrBufferSpeed(TankOrBufferSpeedDM.BufferSpeed, values(0).ToString)
                    mPattern.Reverses((mPattern.Reverses.Count - 1)).BufferSpeed = BS
                    mPattern.Reverses((mPattern.Reverses.Count - 1)).Tank = tank
                    mPattern.Reverses((mPattern.Reverses.Count - 1)).TankText = Common.GetTankText(tank)

            End Select
            mRBufferSpeed += 1
        End If

    End Sub

    ''' <summary>
    ''' Writes one value to the same setting in all 30 slots, 20 words apart, for example 1958, 1978
    ''' and so on up to 2538. A value that is not numeric throws before any write, and the exception
    ''' is dropped.
    ''' </summary>
    Public Sub WriteValueToAll30(ByVal SettingDM As Integer, ByVal Val As String)
        Try
            Dim PatternNumberDM As Integer
            Dim vals(0) As Integer
            vals(0) = CInt(Val)
            PatternNumberDM = 0
            For index As Integer = 1 To 30
                PatternNumberDM = SettingDM + (index - 1) * 20
                mPLC.Write(PLCTC.MemoryType.DM, PatternNumberDM.ToString, 1, vals)
            Next
            Dim CleanVol As String = ""
            ' Turns the value into ratio text for the balloon. Values not listed leave the text
            ' empty.
            Select Case CInt(Val)
                Case 2
                    CleanVol = "4:1"
                Case 4
                    CleanVol = "5:1"
                Case 8
                    CleanVol = "6:1"
                Case 10
                    CleanVol = "7:1"
                Case 20
                    CleanVol = "10:1"
                Case 80
                    CleanVol = "20:1"
                Case 100
                    CleanVol = "25:1"
                Case 200
                    CleanVol = "33:1"
                Case 400
                    CleanVol = "50:1"
                Case 800
                    CleanVol = "100:1"
            End Select
            ' Only these two setting addresses show the ratio text. Every other address shows the
            ' raw value.
            If SettingDM = 1918 Or SettingDM = 1919 Then
                Common.doBalloon(CleanVol & " Written To All 30 Patterns", 4)
            Else
                Common.doBalloon(Val & " Written To All 30 Patterns", 4)
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Drives the write chain. Each completed address selects the next block to send, ending with
    ''' the date words and PatternSent. Any exception stops the chain silently.
    ''' </summary>
    Private Sub mPLC_AfterWriteDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLC.AfterWriteDone
        Try
            ' All chained writes go through this delegate, which wraps mPLC.Write.
            Dim mWriteDMBlock As New delWriteDMBlock(AddressOf mPLC.Write)

            Dim vals As Integer
            Dim PatternNumberDM As Integer
            Initial = Common.HexToInteger(Initial).ToString
            Dim vals2() As Integer
            Dim initialDBL As Double = CType(Initial, Double)
            vals2 = New Integer(0) {}
            ' Every completed write waits 100 ms before the next step, including writes whose
            ' address matches no branch below.
            Thread.Sleep(100)
            ' The name is done. The settings block begins with its first word, whose content
            ' depends on the model.
            If Initial = mPatternName.ToString Then
                vals2 = New Integer(0) {}

                Select Case mModel
                    Case MachineAndModel.WalkerF40, MachineAndModel.WalkerF41, MachineAndModel.WalkerF41A, MachineAndModel.WalkerF42, MachineAndModel.WalkerF43, MachineAndModel.WalkerF43A, MachineAndModel.WalkerF44, MachineAndModel.WalkerF44A, MachineAndModel.WalkerF45, MachineAndModel.WalkerF45A, MachineAndModel.FLEXF40, MachineAndModel.FLEXF41, MachineAndModel.FLEXF41A, MachineAndModel.FLEXF42, MachineAndModel.FLEXF43, MachineAndModel.FLEXF43A, MachineAndModel.FLEXF44, MachineAndModel.FLEXF44A, MachineAndModel.FLEXF45, MachineAndModel.FLEXF45A
                        If mPattern.MicsPerLoadOnOff = 1 Then
                            IsMicsPerBoardOn = True
                        Else
                            IsMicsPerBoardOn = False
                        End If
                        If IsMicsPerBoardOn Then
                            ' For these models the first word holds forward plus reverse total
                            ' oil, times 100. Totals of 12 and 3, for example, give 1500. The
                            ' per-board totals are used when MicsPerLoadOnOff is 1.
                            vals = mPattern.TotalOilMicsPerBoard(Direction.Forward) * 100 + mPattern.TotalOilMicsPerBoard(Direction.Reverse) * 100
                            vals2(0) = vals
                            mWriteDMBlock(PLCTC.MemoryType.DM, mOperationMode.ToString, 1, vals2)
                        Else
                            vals = mPattern.TotalOil(Direction.Forward) * 100 + mPattern.TotalOil(Direction.Reverse) * 100
                            vals2(0) = vals
                            mWriteDMBlock(PLCTC.MemoryType.DM, mOperationMode.ToString, 1, vals2)
                        End If
                    Case Else
                        ' Other models store CleanOilBoth, which mPLC_ReadDone reads back from the
                        ' same word.
                        vals2(0) = mPattern.CleanOilBoth
                        mWriteDMBlock(PLCTC.MemoryType.DM, mOperationMode.ToString, 1, vals2)
                End Select

            ElseIf Initial = mOperationMode.ToString Then
                vals2 = New Integer(0) {}
                vals2(0) = mPattern.FVPB
                ' The single-word settings follow one by one: pump volume, travel, advance buffer
                ' drop, mics switch, cleaner values, then tank selection.
                mWriteDMBlock(PLCTC.MemoryType.DM, mPumpVolume.ToString, 1, vals2)

            ElseIf Initial = mPumpVolume.ToString Then
                vals2 = New Integer(0) {}
                vals2(0) = mPattern.Travel
                mWriteDMBlock(PLCTC.MemoryType.DM, mForwardDistance.ToString, 1, vals2)

            ElseIf Initial = mForwardDistance.ToString Then
                vals2 = New Integer(0) {}
                vals2(0) = mPattern.AdvanceBufferDrop
                mWriteDMBlock(PLCTC.MemoryType.DM, mLowerBufferBrsuhInReverse.ToString, 1, vals2)

            ElseIf Initial = mLowerBufferBrsuhInReverse.ToString Then
                vals2 = New Integer(0) {}
                vals2(0) = mPattern.MicsPerLoadOnOff
                mWriteDMBlock(PLCTC.MemoryType.DM, mMicsPerLoadOnOff.ToString, 1, vals2)

            ElseIf Initial = mMicsPerLoadOnOff.ToString Then
                vals2 = New Integer(0) {}
                vals2(0) = mPattern.CleanerVolPercent
                mWriteDMBlock(PLCTC.MemoryType.DM, mCleanerVolPercent.ToString, 1, vals2)
            ElseIf Initial = mCleanerVolPercent.ToString Then
                vals2 = New Integer(0) {}
                vals2(0) = mPattern.CleanerRatioMainMix
                mWriteDMBlock(PLCTC.MemoryType.DM, mCleanerRatioMainMix.ToString, 1, vals2)
            ElseIf Initial = mCleanerRatioMainMix.ToString Then
                vals2 = New Integer(0) {}
                vals2(0) = mPattern.CleanerRatioBackEndMix
                mWriteDMBlock(PLCTC.MemoryType.DM, mCleanerRatioBackEndMix.ToString, 1, vals2)
            ElseIf Initial = mCleanerRatioBackEndMix.ToString Then
                vals2 = New Integer(0) {}
                vals2(0) = mPattern.CleanerRatioBackEndDistance
                mWriteDMBlock(PLCTC.MemoryType.DM, mCleanerRatioBackEndDistance.ToString, 1, vals2)
            ElseIf Initial = mCleanerRatioBackEndDistance.ToString Then
                vals2 = New Integer(0) {}
                vals2(0) = mPattern.TankSelection
                mWriteDMBlock(PLCTC.MemoryType.DM, mTankSelection.ToString, 1, vals2)

            ElseIf Initial = mTankSelection.ToString Then
                Thread.Sleep(5)

                ' 60 words from the forward start/stop base. Reverse pairs sit 30 words later, so
                ' one block covers both directions.
                mWriteDMBlock(PLCTC.MemoryType.DM, mSFLeftDM, 60, CommonData.StartStop)

            ElseIf Initial = mSFLeftDM.ToString Then
                ' Each 30-word block from a forward base also covers the reverse words, which sit
                ' 15 words later.
                mWriteDMBlock(PLCTC.MemoryType.DM, mSFLoadsDM, 30, CommonData.Loads)

            ElseIf Initial = mSFLoadsDM.ToString Then
                mWriteDMBlock(PLCTC.MemoryType.DM, mSFSpeedDM, 30, CommonData.Speeds)

            ElseIf Initial = mSFSpeedDM.ToString Then
                mWriteDMBlock(PLCTC.MemoryType.DM, mSFFootageDM, 30, CommonData.EndFootage)

            ElseIf Initial = mSFFootageDM.ToString Then

                ' Zone mics come from CommonData when per-board mics are on. Otherwise every word
                ' is FVPB.
                vals2 = New Integer(CommonData.MicsPerLoad.Length - 1) {}
                If IsMicsPerBoardOn Then
                    For index As Integer = 0 To vals2.Length - 1
                        vals2(index) = CommonData.MicsPerLoad(index)
                    Next
                Else
                    For index As Integer = 0 To vals2.Length - 1
                        vals2(index) = mPattern.FVPB
                    Next
                End If

                mWriteDMBlock(PLCTC.MemoryType.DM, mFMicsPerLoadDM, 30, vals2)
            ElseIf Initial = mFMicsPerLoadDM.ToString Then
                vals2 = New Integer(CommonData.BufferSpeed.Length - 1) {}
                Select Case mModel

                    Case MachineAndModel.WalkerF14, MachineAndModel.WalkerF15, MachineAndModel.WalkerF15A, MachineAndModel.WalkerF15C, MachineAndModel.FLEXF14, MachineAndModel.FLEXF15, MachineAndModel.FLEXF15A, MachineAndModel.FLEXF15C
                        For index As Integer = 0 To vals2.Length - 1
                            vals2(index) = CommonData.BufferSpeed(index)
                        Next

                    Case Else
                        Dim tanks(CommonData.BufferSpeed.Length - 1) As String
                        For index As Integer = 0 To vals2.Length - 1
                            ' Packs tank and speed as "0" & tank & "0" & speed. Tank 2 with speed
                            ' 3 gives "0203", stored as 203, which TankOrBufferSpeed splits back
                            ' into "02" and "03".
                            vals2(index) = CInt("0" & CommonData.Tank(index).ToString & "0" & CommonData.BufferSpeed(index).ToString)
                        Next
                End Select


                mWriteDMBlock(PLCTC.MemoryType.DM, mFBufferSpeedDM, 30, vals2)
            ElseIf Initial = mFBufferSpeedDM.ToString Then
                Dim LDSmodel As Boolean = True

                Select Case mModel
                    ' Models in this list go on to write the two tank volumes before the date.
                    ' Every other model writes the date and finishes at once.
                    Case MachineAndModel.WalkerF16, MachineAndModel.WalkerF20, MachineAndModel.WalkerF21, MachineAndModel.WalkerF21A, MachineAndModel.WalkerF22, MachineAndModel.WalkerF22A, MachineAndModel.WalkerF16A, MachineAndModel.WalkerF22B, MachineAndModel.WalkerF17, MachineAndModel.WalkerF23, MachineAndModel.WalkerF23A, MachineAndModel.WalkerF40, MachineAndModel.WalkerF41, MachineAndModel.WalkerF41A, MachineAndModel.WalkerF24, MachineAndModel.WalkerF42, MachineAndModel.WalkerF25, MachineAndModel.WalkerF43, MachineAndModel.WalkerF26, MachineAndModel.WalkerF26A, MachineAndModel.WalkerF26B, MachineAndModel.WalkerF43A, MachineAndModel.WalkerF26C, MachineAndModel.WalkerF27, MachineAndModel.WalkerF44, MachineAndModel.WalkerF26D, MachineAndModel.WalkerF44A, MachineAndModel.WalkerF27A, MachineAndModel.WalkerF45, MachineAndModel.WalkerF45A, MachineAndModel.FLEXF16, MachineAndModel.FLEXF20, MachineAndModel.FLEXF21, MachineAndModel.FLEXF21A, MachineAndModel.FLEXF22, MachineAndModel.FLEXF22A, MachineAndModel.FLEXF16A, MachineAndModel.FLEXF22B, MachineAndModel.FLEXF17, MachineAndModel.FLEXF23, MachineAndModel.FLEXF23A, MachineAndModel.FLEXF40, MachineAndModel.FLEXF41, MachineAndModel.FLEXF41A, MachineAndModel.FLEXF24, MachineAndModel.FLEXF42, MachineAndModel.FLEXF25, MachineAndModel.FLEXF43, MachineAndModel.FLEXF26, MachineAndModel.FLEXF26A, MachineAndModel.FLEXF26B, MachineAndModel.FLEXF43A, MachineAndModel.FLEXF26C, MachineAndModel.FLEXF27, MachineAndModel.FLEXF44, MachineAndModel.FLEXF26D, MachineAndModel.FLEXF44A, MachineAndModel.FLEXF27A, MachineAndModel.FLEXF45, MachineAndModel.FLEXF45A

                        vals2 = New Integer(0) {}
                        vals2(0) = CommonData.TankA_Volume
                        mWriteDMBlock(PLCTC.MemoryType.DM, mTankA_Volume, 1, vals2)
                    Case Else
                        ' The date is taken now rather than from the fields set at construction.
                        ' The year is the last two digits of a four-digit year.
                        Dim CurrentDate(0) As Integer
                        Dim dayDM(0), Month(0), year(0) As Integer
                        Month(0) = Now.Month.ToString
                        dayDM(0) = Now.Day.ToString
                        year(0) = Now.Year.ToString.Substring(2, 2)
                        mPLC.Write(PLCTC.MemoryType.DM, 23070, 1, Month)
                        mPLC.Write(PLCTC.MemoryType.DM, 23072, 1, dayDM)
                        mPLC.Write(PLCTC.MemoryType.DM, 23074, 1, year)
                        RaiseEvent PatternSent()
                End Select

            ElseIf Initial = mTankA_Volume.ToString Then
                vals2 = New Integer(0) {}
                vals2(0) = CommonData.TankB_Volume
                mWriteDMBlock(PLCTC.MemoryType.DM, mTankB_Volume, 1, vals2)

            ElseIf Initial = mTankB_Volume.ToString Then
                ' Last step for the tank-volume models. It writes the same three date words as the
                ' other branch and then reports completion.
                Dim CurrentDate(0) As Integer
                Dim dayDM(0), Month(0), year(0) As Integer
                Month(0) = Now.Month.ToString
                dayDM(0) = Now.Day.ToString

                year(0) = Now.Year.ToString.Substring(2, 2)
                mPLC.Write(PLCTC.MemoryType.DM, 23070, 1, Month)
                mPLC.Write(PLCTC.MemoryType.DM, 23072, 1, dayDM)
                mPLC.Write(PLCTC.MemoryType.DM, 23074, 1, year)
                RaiseEvent PatternSent()
                Exit Sub
            End If
        Catch ex As Exception

            'Do nothing
        End Try
    End Sub

#End Region

End Class
