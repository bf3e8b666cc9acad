' Reads and writes lane-pattern data in a PLC's DM area through the Omron FINS Host Link driver,
' one slot at a time, with every address derived from the slot number. Reads are asynchronous
' request/reply chains: each reply arrives in mOmron_DataReceived, which stores the value into
' mPattern and raises AfterReadDone, and that handler sends the next request until the last
' reverse zone ends and GotPattern is raised. Writes are a nested chain instead: writing the name
' raises AfterWriteDone, whose handler writes the next block and raises itself again until
' PatternSent. Both chains rely on the address fields that OmronReadPattern or OmronWritePattern
' set first, and the read chain also relies on mAction.
Imports System.Threading
Imports OmronDriver131
Imports SwitchPortSettings

''' <summary>
''' Holds one driver connection and the state of a single read or write in progress; the public Read
''' methods only send requests, and their results come back later as events.
''' </summary>
Public Class PatternReadWrite

    ''' <summary>
    ''' Set by the StartOver handler: True when the PLC version text matched, False after the second
    ''' mismatch in a row.
    ''' </summary>
    Public PLC_MatchesBradatix As Boolean
    ''' <summary>
    ''' Refreshed from settings at the start of each pattern read or write; when False, every zone's
    ''' mics value is replaced by mPattern.FVPB both on read and on write.
    ''' </summary>
    Private IsMicsPerBoardOn As Boolean = My.Settings.UseMicsPerLoad
    ''' <summary>
    ''' Only Reading changes what mOmron_DataReceived does; the read chain sets None again when
    ''' GotPattern is raised.
    ''' </summary>
    Private mAction As CurrentAction
    Private mCheckMachine As Boolean
    Private mPassword As Boolean
    ''' <summary>
    ''' The pattern being filled by a read or sent by a write; a read or name read replaces it with
    ''' a new instance.
    ''' </summary>
    Private mPattern As PatternMicsPerLoad
    Private mSlot As Integer
    ''' <summary>
    ''' Forward-zone cursors: each holds the DM address of the next word to request and is advanced
    ''' after each reply, while the matching ...DM field keeps the slot's base address for matching
    ''' replies.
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

    ''' <summary>
    ''' Cursors for the per-zone mics and buffer-speed words, advanced by one per reply in the same
    ''' way as the forward and reverse cursors above.
    ''' </summary>
    Private mFMicsPerLoad As Integer
    Private mRMicsPerLoad As Integer
    Private mFBufferSpeed As Integer
    Private mRBufferSpeed As Integer

    ''' <summary>
    ''' False until the RTravel word has been read, so the first reply from the reverse footage
    ''' block is taken as RTravel and later ones as reverse zone footage.
    ''' </summary>
    Private mCheckRTravel As Boolean
    Private mWriteIndex As Integer

    Private mZeros As Boolean = False
    ''' <summary>
    ''' DM address of the slot's 20-word name block; replies from this address are taken as name
    ''' data.
    ''' </summary>
    Private mPatternName As Integer
    Private mInitialSettingsGrid As Integer
    ''' <summary>
    ''' Remembers the last address used by ReadSystemSetting or WriteSystemSetting so a reply from
    ''' it raises GotSystemSetting.
    ''' </summary>
    Private mInitialSettingsToReadWrite As Integer
    Private mOperationMode As Integer
    ''' <summary>
    ''' Set only by ReadOperationMode; a reply from this address raises GotOperationMode.
    ''' </summary>
    Private OperationModeDM As Integer
    Private mPumpVolume As Integer
    Private mForwardDistance As Integer
    Private mLowerBufferBrsuhInReverse As Integer

    ''' <summary>
    ''' Fixed base addresses of the slot's blocks; replies are matched against ranges starting here,
    ''' because the cursors above move as zones are read.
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
    ''' Taken when the instance is built, so DateVals holds the creation date even if a write
    ''' happens days later.
    ''' </summary>
    Private MonthInt As Integer = Now.Month
    Private DayInt As Integer = Now.Day
    Private YearStr As String = Now.Year.ToString.Substring(2, 2)
    Private DateVals(2) As Integer

    ''' <summary>
    ''' Created once by InitializeOmron; its ComError and DataReceived events drive the handlers
    ''' below.
    ''' </summary>
    Private WithEvents mOmron As Omron.FINSHostLinkCom
    Private mForwardCount As Integer = 0
    Private mReverseCount As Integer = 0
    ''' <summary>
    ''' These hold DM addresses once a read or write has started; the starting values are replaced
    ''' then.
    ''' </summary>
    Private mMicsPerLoadOnOff As Integer = 0
    Private mCleanerVolPercent As Integer = 1
    Private mCleanerRatioMainMix As Integer = 4
    Private mCleanerRatioBackEndMix As Integer = 4
    Private mCleanerRatioBackEndDistance As Integer = 59
    Private mTankSelection As Integer = 4
    ''' <summary>
    ''' Chooses how buffer-speed words are packed and whether tank volumes are written.
    ''' </summary>
    Private mModel As MachineFunctions.MachineAndModel
    ''' <summary>
    ''' Addresses of the two tank-volume words, set by OmronWritePattern and written only for the
    ''' model list in the write chain.
    ''' </summary>
    Private mTankA_Volume As Integer
    Private mTankB_Volume As Integer

    ''' <summary>
    ''' Counts version-check mismatches in a row; it is set to 0 only on a match, and values above 2
    ''' match no case in the StartOver handler, so no event is raised for them.
    ''' </summary>
    Property TryCount As Integer
    ''' <summary>
    ''' Raised from the version-check reply with TryCount to decide whether to continue, retry or
    ''' give up.
    ''' </summary>
    Private Event StartOver(ByVal Count As Integer)
    Public Event ContinueReadWrite(ContinueProcess As Boolean)

    ''' <summary>
    ''' Builds the driver before storing the model; no port is opened here by the code shown.
    ''' </summary>
    Sub New(model As MachineFunctions.MachineAndModel)
        Connected = False
        InitializeOmron()
        mModel = model
    End Sub
    ''' <summary>
    ''' Runs its body only while mOmron is Nothing, so calling it again keeps the existing driver
    ''' and its settings.
    ''' </summary>
    Private Sub InitializeOmron()
        If IsNothing(mOmron) Then
            mOmron = New Omron.FINSHostLinkCom
            mOmron.BaudRate = 115200
            ' PortStatus 0 selects 7 data bits, even parity and two stop bits; 1 selects 8 data
            ' bits, no parity and one stop bit; any other value leaves the driver's own defaults.
            Select Case My.Settings.PortStatus
                Case 0
                    mOmron.DataBits = 7
                    mOmron.Parity = IO.Ports.Parity.Even
                    mOmron.StopBits = IO.Ports.StopBits.Two
                Case 1
                    mOmron.DataBits = 8
                    mOmron.Parity = IO.Ports.Parity.None
                    mOmron.StopBits = IO.Ports.StopBits.One
            End Select

            mOmron.PortName = My.Settings.Comm
            mOmron.TreatDataAsHex = True
            ' With async mode on, requests return before the reply and data arrives through the
            ' DataReceived event handled below.
            mOmron.AsyncMode = True
        End If
    End Sub
    ''' <summary>
    ''' Releases the driver and clears the field; the instance can't read or write afterwards
    ''' because nothing here recreates mOmron.
    ''' </summary>
    Public Sub Dispose()
        mOmron.Dispose()
        mOmron = Nothing
    End Sub
    ''' <summary>
    ''' Writes one value, passed as its decimal text, to the given address.
    ''' </summary>
    Public Sub WriteData(address As String, val As Integer)
        mOmron.WriteData(address, val.ToString)
    End Sub
    ''' <summary>
    ''' Passes the driver's returned text straight back to the caller.
    ''' </summary>
    Public Function ReadAny(address As String) As String
        Return mOmron.ReadAny(address)
    End Function
    Public Property Connected As Boolean
    Public Event GotError(msg As String)
    ''' <summary>
    ''' Raised once at the end of a full pattern read, after mPattern.Loading is set False.
    ''' </summary>
    Public Event GotPattern(pattern As PatternMicsPerLoad, slot As Integer)
    Public Event GotPatternName(pattern As PatternMicsPerLoad, slot As Integer)
    Public Event PatternSent()
    Public Event PatternTimedOut()
    ''' <summary>
    ''' Private events used as internal steps: AfterReadDone advances the read chain and
    ''' AfterWriteDone the write chain, each carrying the address just handled.
    ''' </summary>
    Private Event ReadDone(Initial As String)
    Private Event AfterReadDone(Initial As String)
    Private Event AfterWriteDone(Initial As String)
    Public Event GotMicsPerBoardStatus(IsOn As Boolean)
    Public Event GotOperationMode(mode As Integer)
    Public Event GotSystemSetting(val As Integer, Initial As String)
    Public Event GotLaneMachineType(Val As Integer)
    Public Event GotRTravel(Val As Integer)

    Private Enum CurrentAction
        Reading
        Writing
        None
    End Enum

    ''' <summary>
    ''' Reads D16100 and treats a reply of -1 as no connection; any other numeric reply counts as
    ''' connected.
    ''' </summary>
    Public Function CheckCnn() As Boolean
        If CInt(mOmron.ReadAny("D16100")) = -1 Then
            Return False
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' The write of D0708 raises AfterWriteDone with the full address, including its letter.
    ''' </summary>
    Public Sub SendSlotNumber(slot As Integer)
        Try
            mOmron.WriteData("D0708", slot.ToString)
            RaiseEvent AfterWriteDone("D0708")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads one word at 4715 + (slot - 1) * 30, e.g. slot 3 reads D4775. DataReceived recognizes
    ''' the reply by rebuilding this address from mSlot, so mSlot must already hold the same slot
    ''' for GotRTravel to be raised.
    ''' </summary>
    Public Sub ReadRTravel(slot As Integer)
        Dim RTravelDM As String = "D" & (4715 + (slot - 1) * 30).ToString
        mOmron.ReadAny(RTravelDM, 1)
    End Sub

    ''' <summary>
    ''' Requests three words at D16100; the reply is decoded into text and compared in
    ''' mOmron_DataReceived, which raises StartOver.
    ''' </summary>
    Public Sub ReadThoughtware()
        mOmron.ReadAny("D16100", 3)
    End Sub
    ''' <summary>
    ''' Requests only the 20 name words; the reply raises GotPatternName, and mAction isn't changed
    ''' here, so no full pattern read follows unless one is already running.
    ''' </summary>
    Public Sub ReadPatternName(slot As Integer)
        Try
            mSlot = slot
            ' Slot name blocks are 20 words apart: slot 1 reads D15000, slot 4 reads D15060.
            mPatternName = 15000 + (mSlot - 1) * 20
            mPattern = New PatternMicsPerLoad
            mOmron.ReadAny("D" & mPatternName.ToString, 20)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The reply stores the PLC's current slot number in mSlot and then asks for that slot's name.
    ''' </summary>
    Public Sub ReadPatternNumber()
        Try
            mOmron.ReadAny("D" & "0708", 1)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads a single bit-area word whose reply raises GotLaneMachineType.
    ''' </summary>
    Public Sub ReadLaneMachineType()
        Try
            mOmron.ReadAny("H4.05", 1)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The parameter shadows the field of the same name, so the field mSlot stays unchanged; e.g.
    ''' slot 2 reads D1960.
    ''' </summary>
    Public Sub ReadOperationMode(mSlot As Integer)
        Try
            OperationModeDM = 1940 + (mSlot - 1) * 20
            mOmron.ReadAny("D" & OperationModeDM.ToString, 1)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Settings for each slot are 20 words apart, e.g. SettingDM 1943 and slot 3 read D1983; the
    ''' address is kept so the reply can be matched.
    ''' </summary>
    Public Sub ReadSystemSetting(SettingDM As Integer, mSlot As Integer)
        Try
            mInitialSettingsToReadWrite = SettingDM + (mSlot - 1) * 20
            mOmron.ReadAny("D" & mInitialSettingsToReadWrite.ToString, 1)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Updates the same remembered address as ReadSystemSetting, so a later reply from that address
    ''' still raises GotSystemSetting.
    ''' </summary>
    Public Sub WriteSystemSetting(SettingDM As Integer, mSlot As Integer,
                                  val As String)
        Try
            mInitialSettingsToReadWrite = SettingDM + (mSlot - 1) * 20
            mOmron.WriteData("D" & mInitialSettingsToReadWrite.ToString, val)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Shapes the name into exactly 40 characters and writes it as one block, then starts the write
    ''' chain by raising AfterWriteDone with the bare address.
    ''' </summary>
    Private Sub WrtitePatternName(DM As String,
                                  PatternName As String)
        ' Dots become spaces here, and the underscore padding below is later turned into spaces
        ' too, so any underscore already in the name is also written as a space: "A_B.C" becomes
        ' "A B C" followed by 35 spaces.
        PatternName = PatternName.Replace(".", " ")
        If PatternName.Length > 40 Then
            While PatternName.Length > 40
                PatternName = PatternName.Remove(PatternName.Length - 1, 1)
            End While
        End If

        ' Pads short names so the block always covers the full 40 characters and overwrites any
        ' longer name stored before.
        While PatternName.Length < 40
            PatternName = PatternName.Insert(PatternName.Length, "_")
        End While
        PatternName = PatternName.Replace("_", " ")
        Dim Str = StringToHex(PatternName)
        While Str.Length > 80
            Str = Str.Remove(Str.Length - 1, 1)
        End While

        ' Str is cut to 80 characters above and split into four-character groups, one per word, so
        ' at most twenty words are written from the name address. Str.Length has to be a multiple of
        ' four for the Substring calls below.
        Dim AsciString(CInt(Str.Length / 4) - 1) As String

        Dim Index As Integer = 0
        For i = 0 To Str.Length - 1 Step 4
            AsciString(Index) = Str.Substring(i, 4)
            Index += 1
        Next
        ' One multi-word write starting at the name address, with as many words as there are
        ' four-character groups.
        Dim mAddress = New Omron.OmronPlcAddress(DM, AsciString.Length)
        mOmron.WriteData(mAddress, AsciString)
        ' DM arrives with its leading letter, and removing it gives the same text as
        ' mPatternName.ToString, which is the first case the write-chain handler matches.
        RaiseEvent AfterWriteDone(DM.Remove(0, 1))
    End Sub
    ''' <summary>
    ''' Starts a full pattern read for a slot: sets all addresses and cursors, then requests the
    ''' name block; every further request is sent from PatternRedWrite_AfterReadDone after each
    ''' reply.
    ''' </summary>
    Public Sub OmronReadPattern(slot As Integer)
        IsMicsPerBoardOn = My.Settings.UseMicsPerLoad
        mAction = CurrentAction.Reading
        mSlot = slot
        mPattern = New PatternMicsPerLoad
        mPattern.Loading = True
        mAction = CurrentAction.Reading
        mCheckRTravel = False

        ' Start/stop pairs take 60 words per slot and the other blocks 30, with the reverse half
        ' 30 or 15 words after the forward half; for slot 2 this gives mSFLeft 2760, mSRLeft 2790,
        ' mSFLoads 5780, mSRLoads 5795, mSFFootage 4730 and mSRFootage 4745.
        mSFLeft = 2700 + (mSlot - 1) * 60    'DM Location Read Different
        mSFRight = 2701 + (mSlot - 1) * 60   'DM Location Read Differently
        mSFLoads = 5750 + (mSlot - 1) * 30
        mSFSpeed = 6800 + (mSlot - 1) * 30
        mSFFootage = 4700 + (mSlot - 1) * 30

        mSRLeft = 2730 + (mSlot - 1) * 60    'DM Location Read Different
        mSRRight = 2731 + (mSlot - 1) * 60   'DM Location Read Differently
        mSRLoads = 5765 + (mSlot - 1) * 30
        mSRSpeed = 6815 + (mSlot - 1) * 30
        mSRFootage = 4715 + (mSlot - 1) * 30

        mFMicsPerLoad = 950 + (mSlot - 1) * 30
        mRMicsPerLoad = 965 + (mSlot - 1) * 30
        mFBufferSpeed = 40 + (mSlot - 1) * 30
        mRBufferSpeed = 55 + (mSlot - 1) * 30


        ' Same values as the cursors above, but these stay fixed while the cursors move, and
        ' replies are matched against them.
        mSFLeftDM = 2700 + (mSlot - 1) * 60    'DM Location Read Different
        mSFRightDM = 2701 + (mSlot - 1) * 60   'DM Location Read Differently
        mSFLoadsDM = 5750 + (mSlot - 1) * 30
        mSFSpeedDM = 6800 + (mSlot - 1) * 30
        mSFFootageDM = 4700 + (mSlot - 1) * 30

        mSRLeftDM = 2730 + (mSlot - 1) * 60    'DM Location Read Different
        mSRRightDM = 2731 + (mSlot - 1) * 60   'DM Location Read Differently
        mSRLoadsDM = 5765 + (mSlot - 1) * 30
        mSRSpeedDM = 6815 + (mSlot - 1) * 30
        mSRFootageDM = 4715 + (mSlot - 1) * 30

        mFMicsPerLoadDM = 950 + (mSlot - 1) * 30
        mRMicsPerLoadDM = 965 + (mSlot - 1) * 30
        mFBufferSpeedDM = 40 + (mSlot - 1) * 30
        mRBufferSpeedDM = 55 + (mSlot - 1) * 30


        ' For slot 2: name 15020, settings grid 1960, mics on/off 7741, cleaner volume 7771, main
        ' mix 1978, back-end mix 1979, back-end distance 1969, tank selection 1976.
        mPatternName = 15000 + (mSlot - 1) * 20
        mInitialSettingsGrid = 1940 + (mSlot - 1) * 20
        mMicsPerLoadOnOff = 7740 + (mSlot - 1) * 1
        mCleanerVolPercent = 7770 + (mSlot - 1) * 1
        mCleanerRatioMainMix = 1958 + (mSlot - 1) * 20
        mCleanerRatioBackEndMix = 1959 + (mSlot - 1) * 20
        mCleanerRatioBackEndDistance = 1949 + (mSlot - 1) * 20
        mTankSelection = 1956 + (mSlot - 1) * 20

        Try
            ' Only the first request is sent here; a failure to send is caught, and then no chain
            ' starts and GotPattern is never raised.
            mOmron.ReadAny("D" & mPatternName.ToString, 20)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Starts a full pattern write: sets every address for the slot, then writes the name, which
    ''' sets off the whole AfterWriteDone chain on the calling thread before this method returns.
    ''' </summary>
    Public Sub OmronWritePattern(slot As Integer, pattern As PatternMicsPerLoad)
        IsMicsPerBoardOn = My.Settings.UseMicsPerLoad
        mSlot = slot
        mAction = CurrentAction.Writing
        mPattern = pattern
        mWriteIndex = 0
        mCheckRTravel = False
        mSFLeft = 2700 + (mSlot - 1) * 60    'DM Location Read Different
        mSFRight = 2701 + (mSlot - 1) * 60   'DM Location Read Differently
        mSFLoads = 5750 + (mSlot - 1) * 30
        mSFSpeed = 6800 + (mSlot - 1) * 30
        mSFFootage = 4700 + (mSlot - 1) * 30

        mSRLeft = 2730 + (mSlot - 1) * 60    'DM Location Read Different
        mSRRight = 2731 + (mSlot - 1) * 60   'DM Location Read Differently
        mSRLoads = 5765 + (mSlot - 1) * 30
        mSRSpeed = 6815 + (mSlot - 1) * 30
        mSRFootage = 4715 + (mSlot - 1) * 30

        mFMicsPerLoad = 950 + (mSlot - 1) * 30
        mRMicsPerLoad = 965 + (mSlot - 1) * 30
        mFBufferSpeed = 40 + (mSlot - 1) * 30
        mRBufferSpeed = 55 + (mSlot - 1) * 30

        mSFLeftDM = 2700 + (mSlot - 1) * 60    'DM Location Read Different
        mSFRightDM = 2701 + (mSlot - 1) * 60   'DM Location Read Differently
        mSFLoadsDM = 5750 + (mSlot - 1) * 30
        mSFSpeedDM = 6800 + (mSlot - 1) * 30
        mSFFootageDM = 4700 + (mSlot - 1) * 30

        mSRLeftDM = 2730 + (mSlot - 1) * 60    'DM Location Read Different
        mSRRightDM = 2731 + (mSlot - 1) * 60   'DM Location Read Differently
        mSRLoadsDM = 5765 + (mSlot - 1) * 30
        mSRSpeedDM = 6815 + (mSlot - 1) * 30
        mSRFootageDM = 4715 + (mSlot - 1) * 30

        mPatternName = 15000 + (mSlot - 1) * 20
        mInitialSettingsGrid = 1940 + (mSlot - 1) * 20
        mOperationMode = 1940 + (mSlot - 1) * 20
        mPumpVolume = 1943 + (mSlot - 1) * 20
        mForwardDistance = 1944 + (mSlot - 1) * 20
        mLowerBufferBrsuhInReverse = 1955 + (mSlot - 1) * 20
        mDateStampStartDM = 9470 + (mSlot - 1) * 3

        ' Filled from the values taken when the instance was built, not from the current date.
        DateVals(0) = MonthInt
        DateVals(1) = DayInt
        DateVals(2) = CInt(YearStr)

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

        ' Tank-volume words are one per slot, e.g. slot 3 uses D9354 and D9385.
        mTankA_Volume = 9352 + (mSlot - 1)
        mTankB_Volume = 9383 + (mSlot - 1)
        Try
            ' The pattern's own name is also changed, so the caller's object keeps the dot-free
            ' form after the write.
            Dim PattName As String = mPattern.Pattern
            PattName = PattName.Replace(".", " ")
            mPattern.Pattern = PattName
            WrtitePatternName("D" & mPatternName.ToString, mPattern.Pattern)

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Rounds a pump setting read from the PLC to a multiple of 5 between 30 and 55 and warns when
    ''' the PLC value isn't exactly one of them.
    ''' </summary>
    Private Function CorrectPumnpSetting(Pumpsetting As Integer) As Integer
        Dim PumpSettingList(5) As Integer
        Dim Index As Integer = 0
        For i = 30 To 55 Step 5
            PumpSettingList(Index) = i
            Index += 1

        Next
        ' The list is built as 30, 35, 40, 45, 50 and 55, which is sorted, as BinarySearch
        ' requires; a negative result means the value isn't one of them, which also covers values
        ' below 30 or above 55.
        If Array.BinarySearch(PumpSettingList, Pumpsetting) <= -1 Then
            doBalloon("Pump Setting in PLC is Invalid. Rounded Value will be stored in BRADATIX", 4)
        End If
        ' Anything below 30 returns 40. 55 and above return 55.
        If Pumpsetting < 30 Then
            Return 40
        ElseIf Pumpsetting >= 55 Then
            Return 55
        Else
            ' The last digit decides the rounding to the nearest multiple of 5: 43 becomes 45, 47
            ' becomes 45, 52 becomes 50, 54 becomes 55, and values ending in 0 or 5 are kept.
            Select Case CInt(Pumpsetting.ToString.Substring(Pumpsetting.ToString.Length - 1))
                Case 1, 6
                    Pumpsetting = Pumpsetting - 1
                Case 2, 7
                    Pumpsetting = Pumpsetting - 2
                Case 3, 8
                    Pumpsetting = Pumpsetting + 2
                Case 4, 9
                    Pumpsetting = Pumpsetting + 1
            End Select
            Return Pumpsetting
        End If


    End Function
    ''' <summary>
    ''' Any driver communication error is passed on as one fixed message; the chain in progress
    ''' stops because no reply arrives.
    ''' </summary>
    Private Sub mOmron_ComError(ByVal sender As System.Object, ByVal e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        RaiseEvent GotError("Check Connections")
    End Sub
    ''' <summary>
    ''' Read-chain step: from the address of the reply just stored, picks the next block to request.
    ''' The order of the ElseIf tests matters because some ranges are only told apart by the
    ''' mCheckRTravel flag.
    ''' </summary>
    Private Sub PatternRedWrite_AfterReadDone(Initial As String) Handles Me.AfterReadDone
        ' Reached when the D0708 reply passes on the full address; the conversion below can't
        ' parse the letter, so the Catch ends the handler after the name request.
        If Initial = "D0708" Then
            ReadPatternName(mSlot)
        End If
        Try
            ' Addresses are compared as numbers so range tests can match any word inside a block.
            Dim DMVal As Double = CDbl(Initial)
            ' Fixed part of the chain: name, then the 20-word settings grid, mics on/off, cleaner
            ' volume, the two mix ratios and back-end distance, then the RTravel word.
            If DMVal = mPatternName Then

                Console.WriteLine("Read initial settings")
                mOmron.ReadAny("D" & mInitialSettingsGrid.ToString, 20)

            ElseIf DMVal = mInitialSettingsGrid Then

                mOmron.ReadAny("D" & mMicsPerLoadOnOff, 1)
            ElseIf DMVal = mMicsPerLoadOnOff Then

                mOmron.ReadAny("D" & mCleanerVolPercent, 1)
            ElseIf DMVal = mCleanerVolPercent Then
                mOmron.ReadAny("D" & mCleanerRatioMainMix, 1)
            ElseIf DMVal = mCleanerRatioMainMix Then
                mOmron.ReadAny("D" & mCleanerRatioBackEndMix, 1)

            ElseIf DMVal = mCleanerRatioBackEndMix Then
                mOmron.ReadAny("D" & mCleanerRatioBackEndDistance, 1)
            ElseIf DMVal = mCleanerRatioBackEndDistance Then
                ' This reads the first word of the reverse footage block, which the read branch in
                ' DataReceived stores as RTravel while mCheckRTravel is still False.
                Console.WriteLine("Read mSRFootage")
                mOmron.ReadAny("D" & mSRFootage, 1)
            ElseIf DMVal >= mSRFootageDM And DMVal <= mSRFootageDM + 14 And Not mCheckRTravel Then
                Console.WriteLine("Read mSFLeft, 2)")
                mOmron.ReadAny("D" & mSFLeft, 2)
                mCheckRTravel = True

            ElseIf DMVal >= mSFLeftDM And DMVal <= mSFLeftDM + 28 Then
                Console.WriteLine("Read mSFLoads")
                mOmron.ReadAny("D" & mSFLoads, 1)
            ElseIf DMVal >= mSFLoadsDM And DMVal <= mSFLoadsDM + 14 Then
                Console.WriteLine("Read mSFSpeed")
                mOmron.ReadAny("D" & mSFSpeed, 1)
            ElseIf DMVal >= mSFSpeedDM And DMVal <= mSFSpeedDM + 14 Then
                Console.WriteLine("Read mSFFootage")
                mOmron.ReadAny("D" & mSFFootage, 1)
            ElseIf DMVal >= mSFFootageDM And DMVal <= mSFFootageDM + 14 Then
                Console.WriteLine("Read mFMicsPerLoad")
                mOmron.ReadAny("D" & mFMicsPerLoad, 1)
            ElseIf DMVal >= mFMicsPerLoadDM And DMVal <= mFMicsPerLoadDM + 14 Then
                Console.WriteLine("Read mFBufferSpeed")
                mOmron.ReadAny("D" & mFBufferSpeed, 1)
            ElseIf DMVal >= mFBufferSpeedDM And DMVal <= mFBufferSpeedDM + 14 Then
                ' Forward zones repeat until one ends at the pattern's Travel from the settings
                ' grid; mSFLeft has already moved two words on, so the next request reads the next
                ' zone.
                If mPattern.Forwards.Item(mPattern.Forwards.Count - 1).EndFootage <> mPattern.Travel Then
                    Console.WriteLine("Read mSFLeft")
                    mOmron.ReadAny("D" & mSFLeft, 2)
                Else
                    Console.WriteLine("Read mSRLeft")
                    mOmron.ReadAny("D" & mSRLeft, 2)
                End If

            ElseIf DMVal >= mSRLeftDM And DMVal <= mSRLeftDM + 28 Then
                Console.WriteLine("Read mSRLoads")
                mOmron.ReadAny("D" & mSRLoads, 1)
            ElseIf DMVal >= mSRLoadsDM And DMVal <= mSRLoadsDM + 14 Then
                Console.WriteLine("Read mSRSpeed")
                mOmron.ReadAny("D" & mSRSpeed, 1)
            ElseIf DMVal >= mSRSpeedDM And DMVal <= mSRSpeedDM + 14 Then
                Console.WriteLine("Read mSRFootage")
                mOmron.ReadAny("D" & mSRFootage, 1)
            ElseIf DMVal >= mSRFootageDM And DMVal <= mSRFootageDM + 14 Then
                Console.WriteLine("Read mRMicsPerLoad")
                mOmron.ReadAny("D" & mRMicsPerLoad, 1)
            ElseIf DMVal >= mRMicsPerLoadDM And DMVal <= mRMicsPerLoadDM + 14 Then
                Console.WriteLine("Read mRBufferSpeed")
                mOmron.ReadAny("D" & mRBufferSpeed, 1)
            ElseIf DMVal >= mRBufferSpeedDM And DMVal <= mRBufferSpeedDM + 14 Then
                Console.WriteLine("Read mSRLeft")


                ' Reverse zones repeat until one ends at footage 0.
                If mPattern.Reverses.Item(mPattern.Reverses.Count - 1).EndFootage <> 0 Then
                    mOmron.ReadAny("D" & mSRLeft, 2)
                Else
                    ' Clears Loading and the action before raising GotPattern, so later replies no
                    ' longer change this pattern.
                    mPattern.Loading = False
                    mAction = CurrentAction.None
                    RaiseEvent GotPattern(mPattern, mSlot)

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Builds the expected version text from the stored machine setting and compares it with the
    ''' text from the PLC; String.Compare returns 0 only for an exact match under the current
    ''' culture, case included.
    ''' </summary>
    Private Function IsThoughtwareMatched(PLCThoughtware As String) As Boolean
        Dim BradatixThoughtware As String = MachineFunctions.EnumToMachineVersion(CType(My.Settings.MT, MachineFunctions.MachineAndModel))

        Dim Comp As Integer = String.Compare(PLCThoughtware, BradatixThoughtware)
        If Comp = 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Splits a four-character word into its first two and last two characters, e.g. "0203" gives
    ''' tank "02" and buffer speed "03"; any other selector returns an empty string.
    ''' </summary>
    Private Function TankOrBufferSpeed(TankOrBuffer As MachineFunctions.TankOrBufferSpeedDM, DMVal As String) As String
        Dim Val As String = ""
        Select Case TankOrBuffer
            Case MachineFunctions.TankOrBufferSpeedDM.Tank
                Val = DMVal.Substring(0, 2)
            Case MachineFunctions.TankOrBufferSpeedDM.BufferSpeed
                Val = DMVal.Substring(2, 2)
        End Select
        Return Val
    End Function
    ''' <summary>
    ''' Version-check outcome: 0 is a match and continues, 1 is a first mismatch and reads the
    ''' version again, 2 is a second mismatch and stops with False.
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
    ''' Every reply from the driver comes through here: the first If chain serves the single-value
    ''' reads and raises their events, then, while a pattern read runs, the Select stores the value
    ''' into mPattern and raises AfterReadDone.
    ''' </summary>
    Private Sub mOmron_DataReceived(ByVal sender As System.Object, ByVal e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        ' Removes the area letter so the address can be compared with the numeric fields, e.g.
        ' "D15020" becomes "15020"; the CDbl call throws for addresses with a dot, such as
        ' "H4.05".
        Dim Initial As String = e.PlcAddress.Remove(0, 1)
        Dim DMVal As Double = CDbl(Initial)
        ' Name replies always raise GotPatternName, and during a full read they are also stored
        ' again by the Reading branch below.
        If Initial = mPatternName.ToString Then
            Dim vals = e.Values
            mPattern.Pattern = GetPatternName(vals)
            RaiseEvent GotPatternName(mPattern, mSlot)
        ElseIf Initial = "0708" Then
            mSlot = CInt(e.Values(0))
            RaiseEvent AfterReadDone(e.PlcAddress)
        ElseIf Initial = OperationModeDM.ToString Then
            RaiseEvent GotOperationMode(CInt(e.Values(0)))
        ElseIf Initial = mInitialSettingsToReadWrite.ToString Then
            RaiseEvent GotSystemSetting(CInt(e.Values(0)), Initial)
        ElseIf Initial = (4715 + (mSlot - 1) * 30).ToString Then
            Dim Val As Integer = e.Values(0) / 10
            RaiseEvent GotRTravel(Val)
        ElseIf Initial = "4.05" Then
            RaiseEvent GotLaneMachineType(CInt(e.Values(0)))
        ElseIf Initial = "12000" Then
            Dim val As String = e.Values(0)
            Connected = True
        ElseIf Initial = "16100" Then
            Dim str As String = HexToString(e.Values(0)) & HexToString(e.Values(1)) & HexToString(e.Values(2))

            If IsThoughtwareMatched(str) Then
                TryCount = 0
                RaiseEvent StartOver(TryCount)
            Else
                TryCount += 1
                RaiseEvent StartOver(TryCount)
            End If
        End If
        ' Only a running pattern read stores values; with no pattern read running, replies end at
        ' the events above.
        Select Case mAction
            Case CurrentAction.Reading
                ' Turns the 20 name words back into text, with two characters per word.
                If Initial = mPatternName.ToString Then
                    Dim arr(19) As String
                    For x = 0 To 19
                        arr(x) = HexToString(e.Values(x))
                    Next
                    mCheckMachine = True
                    Dim Pattern As String = ""
                    ' Walks back from the last word, turning zero words into two spaces until the
                    ' first nonzero word; a value that can't be compared stops the walk.
                    For x = 19 To 0 Step -1
                        Try
                            If e.Values(x) > 0 Then
                                Exit For
                            ElseIf e.Values(x) = 0 Then

                                arr(x) = "  "
                            End If
                        Catch ex As Exception
                            Exit For
                        End Try

                    Next
                    For x = 0 To 19
                        ' Words that decode to a double quote are blanked so the name can't carry
                        ' that character.
                        If arr(x).Contains(Chr(34)) Then
                            arr(x) = "  "
                        End If
                        Pattern &= arr(x)
                    Next

                    Dim len As Integer = Pattern.Length
                    Pattern = Pattern.Replace(".", " ")
                    Dim x1 As Integer = Pattern.Length
                    ' Pads to 40 characters to match the fixed width used when names are written.
                    Do While x1 < 40
                        Pattern &= " "
                        x1 = Pattern.Length
                    Loop
                    mPattern.Pattern = Pattern

                ElseIf DMVal = mInitialSettingsGrid Then
                    mPattern.CleanOilBoth = e.Values(0)
                    Try
                        ' A pump value that can't be converted or rounded falls back to 40.
                        Dim pump As Integer = CorrectPumnpSetting(e.Values(3))
                        mPattern.FVPB = pump
                    Catch ex As Exception
                        mPattern.FVPB = 40
                    End Try
                    mPattern.Travel = e.Values(4)
                    mPattern.LDSTravel = e.Values(4)
                    mPattern.AdvanceBufferDrop = e.Values(15)
                    mPattern.LDSAdvancedBufferDrop = e.Values(15)
                    mPattern.TankSelection = CInt(e.Values(16))
                    mPattern.Notes = "This Pattern Up Loaded From Slot # " & mSlot & " In Lane Machine On " _
                                & Now.ToShortDateString & " " & Now.ToShortTimeString
                ElseIf DMVal = mMicsPerLoadOnOff Then
                    mPattern.MicsPerLoadOnOff = e.Values(0)
                ElseIf DMVal = mCleanerVolPercent Then
                    mPattern.CleanerVolPercent = e.Values(0)
                ElseIf DMVal = mCleanerRatioMainMix Then
                    Console.WriteLine("mPattern.CleanerRatioMainMix " & e.Values(0))
                    mPattern.CleanerRatioMainMix = e.Values(0)
                ElseIf DMVal = mCleanerRatioBackEndMix Then
                    Console.WriteLine(" mPattern.CleanerRatioBackEndMix " & e.Values(0))
                    mPattern.CleanerRatioBackEndMix = e.Values(0)
                ElseIf DMVal = mCleanerRatioBackEndDistance Then
                    mPattern.CleanerRatioBackEndDistance = e.Values(0)
                ElseIf DMVal = mSRFootageDM And Not mCheckRTravel Then
                    mPattern.RTravel = e.Values(0) / 10
                ElseIf DMVal >= mSFLeftDM And DMVal <= mSFLeftDM + 28 Then
                    mPattern.Forwards.Add()
                    If mPattern.Forwards.Count > 1 Then
                        mPattern.Forwards.Item(mPattern.Forwards.Count - 1).PreviousLoadScreen =
                                mPattern.Forwards.Item(mPattern.Forwards.Count - 2)
                    End If
                    mPattern.Forwards.Item(mPattern.Forwards.Count - 1).Start = e.Values(0)
                    mPattern.Forwards.Item(mPattern.Forwards.Count - 1).Stop = 40 - e.Values(1)
                    ' Moves to the next two-word pair, so the next request reads the next zone.
                    mSFLeft += 2
                ElseIf DMVal >= mSRLeftDM And DMVal <= mSRLeftDM + 28 Then
                    mPattern.Reverses.Add()
                    If mPattern.Reverses.Count > 1 Then
                        mPattern.Reverses.Item(mPattern.Reverses.Count - 1).PreviousLoadScreen =
                           mPattern.Reverses.Item(mPattern.Reverses.Count - 2)
                    End If
                    mPattern.Reverses.Item(mPattern.Reverses.Count - 1).Start = e.Values(0)
                    mPattern.Reverses.Item(mPattern.Reverses.Count - 1).Stop = 40 - e.Values(1)
                    mSRLeft += 2
                ElseIf DMVal >= mSFLoadsDM And DMVal <= mSFLoadsDM + 14 Then
                    mPattern.Forwards.Item(mPattern.Forwards.Count - 1).Loads = e.Values(0)
                    ' A zone with no loads gets Start 2 and Stop 38 in place of the PLC values.
                    If mPattern.Forwards.Item(mPattern.Forwards.Count - 1).Loads = 0 Then
                        mPattern.Forwards.Item(mPattern.Forwards.Count - 1).Start = 2
                        mPattern.Forwards.Item(mPattern.Forwards.Count - 1).Stop = 38
                    End If
                    mSFLoads += 1
                ElseIf DMVal >= mSRLoadsDM And DMVal <= mSRLoadsDM + 14 Then
                    mPattern.Reverses.Item(mPattern.Reverses.Count - 1).Loads = e.Values(0)
                    If mPattern.Reverses.Item(mPattern.Reverses.Count - 1).Loads = 0 Then
                        mPattern.Reverses.Item(mPattern.Reverses.Count - 1).Start = 2
                        mPattern.Reverses.Item(mPattern.Reverses.Count - 1).Stop = 38
                    End If

                    mSRLoads += 1
                ElseIf DMVal >= mSFSpeedDM And DMVal <= mSFSpeedDM + 14 Then

                    mPattern.Forwards.Item(mPattern.Forwards.Count - 1).Speed = e.Values(0)
                    mSFSpeed += 1
                ElseIf DMVal >= mSRSpeedDM And DMVal <= mSRSpeedDM + 14 Then
                    mPattern.Reverses.Item(mPattern.Reverses.Count - 1).Speed = e.Values(0)
                    mSRSpeed += 1
                ElseIf DMVal >= mSFFootageDM And DMVal <= mSFFootageDM + 14 Then
                    ' Stored footage is the word divided by 10, e.g. 380 gives 38; these end
                    ' values are what the chain handler compares with Travel and with 0.
                    mPattern.Forwards.Item(mPattern.Forwards.Count - 1).EndFootage = e.Values(0) / 10
                    mSFFootage += 1
                ElseIf DMVal >= mSRFootageDM And DMVal <= mSRFootageDM + 14 Then
                    mPattern.Reverses.Item(mPattern.Reverses.Count - 1).EndFootage = e.Values(0) / 10
                    Console.WriteLine("Reverse " & mPattern.Reverses.Count - 1)
                    mSRFootage += 1
                ElseIf DMVal >= mFMicsPerLoadDM And DMVal <= mFMicsPerLoadDM + 14 Then

                    ' The mics setting read when the read started decides between the PLC word and
                    ' the pattern-wide pump value.
                    If IsMicsPerBoardOn Then
                        mPattern.Forwards.Item(mPattern.Forwards.Count - 1).MicsPerLoad = e.Values(0)
                    Else
                        mPattern.Forwards.Item(mPattern.Forwards.Count - 1).MicsPerLoad = mPattern.FVPB
                    End If
                    Console.WriteLine("Forward " & mPattern.Forwards.Count - 1 & " Val " & CInt(e.Values(0)))
                    mFMicsPerLoad += 1
                ElseIf DMVal >= mRMicsPerLoadDM And DMVal <= mRMicsPerLoadDM + 14 Then

                    If IsMicsPerBoardOn Then
                        mPattern.Reverses.Item(mPattern.Reverses.Count - 1).MicsPerLoad = e.Values(0)
                    Else
                        mPattern.Reverses.Item(mPattern.Reverses.Count - 1).MicsPerLoad = mPattern.FVPB
                    End If

                    mRMicsPerLoad += 1
                ElseIf DMVal >= mFBufferSpeedDM And DMVal <= mFBufferSpeedDM + 14 Then
                    ' For the listed models the word is the buffer speed alone, and values above 4
                    ' are stored as 3; for the others the word packs tank and buffer speed into
                    ' two characters each.
                    Select Case mModel
                        Case MachineFunctions.MachineAndModel.WalkerF14, MachineFunctions.MachineAndModel.WalkerF15, MachineFunctions.MachineAndModel.WalkerF15A, MachineFunctions.MachineAndModel.WalkerF15C,
                        MachineFunctions.MachineAndModel.FLEXF14, MachineFunctions.MachineAndModel.FLEXF15, MachineFunctions.MachineAndModel.FLEXF15A, MachineFunctions.MachineAndModel.FLEXF15C

                            Dim Val As String = e.Values(0)

                            ' E.g. a word of 7 is stored as 3, and a word of 2 is kept as 2.
                            If CInt(Val) > 4 Then
                                mPattern.Forwards.Item(mPattern.Forwards.Count - 1).BufferSpeed = 3
                            Else
                                mPattern.Forwards.Item(mPattern.Forwards.Count - 1).BufferSpeed = CInt(e.Values(0))
                            End If

                        Case Else
                            ' E.g. the word "0203" gives tank "02" and buffer speed "03".
                            Dim TankVal As String = TankOrBufferSpeed(MachineFunctions.TankOrBufferSpeedDM.Tank, e.Values(0))
                            Dim BufferVal As String = TankOrBufferSpeed(MachineFunctions.TankOrBufferSpeedDM.BufferSpeed, e.Values(0))
                            mPattern.Forwards.Item(mPattern.Forwards.Count - 1).BufferSpeed = BufferVal
                            mPattern.Forwards.Item(mPattern.Forwards.Count - 1).Tank = TankVal
                            mPattern.Forwards.Item(mPattern.Forwards.Count - 1).TankText = GetTankText(TankVal)
                    End Select
                    mFBufferSpeed += 1
                ElseIf DMVal >= mRBufferSpeedDM And DMVal <= mRBufferSpeedDM + 14 Then
                    ' Reverse buffer-speed words follow the same per-model rules as the forward
                    ' ones.
                    Dim BufferVal As String = e.Values(0)
                    Dim TankVal As String = ""
                    Select Case mModel
                        Case MachineFunctions.MachineAndModel.WalkerF14, MachineFunctions.MachineAndModel.WalkerF15, MachineFunctions.MachineAndModel.WalkerF15A, MachineFunctions.MachineAndModel.WalkerF15C,
                                MachineFunctions.MachineAndModel.FLEXF14, MachineFunctions.MachineAndModel.FLEXF15, MachineFunctions.MachineAndModel.FLEXF15A, MachineFunctions.MachineAndModel.FLEXF15C

                            If CInt(BufferVal) > 4 Then
                                mPattern.Reverses.Item(mPattern.Reverses.Count - 1).BufferSpeed = 3
                            Else
                                mPattern.Reverses.Item(mPattern.Reverses.Count - 1).BufferSpeed = CInt(e.Values(0))
                            End If

                        Case Else
                            TankVal = TankOrBufferSpeed(MachineFunctions.TankOrBufferSpeedDM.Tank, e.Values(0))
                            BufferVal = TankOrBufferSpeed(MachineFunctions.TankOrBufferSpeedDM.BufferSpeed, e.Values(0))
                            mPattern.Reverses.Item(mPattern.Reverses.Count - 1).BufferSpeed = BufferVal
                            mPattern.Reverses.Item(mPattern.Reverses.Count - 1).Tank = TankVal
                            mPattern.Reverses.Item(mPattern.Reverses.Count - 1).TankText = GetTankText(TankVal)
                    End Select

                    mRBufferSpeed += 1
                End If
                ' Raised after every reply while Reading, including replies stored above, which
                ' lets the chain handler send the next request.
                RaiseEvent AfterReadDone(Initial)

        End Select

    End Sub

    ''' <summary>
    ''' Writes the same value to one setting in all 30 slots, 20 words apart, e.g. SettingDM 1918
    ''' writes D1918, D1938 and so on through D2498, then shows a message.
    ''' </summary>
    Public Sub WriteValueToAll30(SettingDM As Integer, Val As String)
        Try
            Dim DM As Integer = 0
            For slot = 1 To 30
                DM = SettingDM + (slot - 1) * 20

                mOmron.WriteData("D" & DM.ToString, Val)

            Next
            Dim VolToString As String = ""
            ' Maps listed values to ratio text for the message; any value not listed leaves the
            ' text empty.
            Select Case CInt(Val)
                Case 2
                    VolToString = "4" & ":1"
                Case 4
                    VolToString = "5" & ":1"
                Case 8
                    VolToString = "6" & ":1"
                Case 10
                    VolToString = "7" & ":1"
                Case 20
                    VolToString = "10" & ":1"
                Case 80
                    VolToString = "20" & ":1"
                Case 100
                    VolToString = "25" & ":1"
                Case 200
                    VolToString = "33" & ":1"
                Case 400
                    VolToString = "50" & ":1"
                Case 800
                    VolToString = "100" & ":1"
            End Select
            ' Only settings 1918 and 1919 show the ratio text; the others show the raw value.
            If SettingDM = 1918 Or SettingDM = 1919 Then
                doBalloon(VolToString & " Written To All 30 Patterns", 4)
            Else
                doBalloon(Val & " Written To All 30 Patterns", 4)
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Write-chain step: from the address just written, writes the next value or block and raises
    ''' itself again, so the whole write runs nested on one call stack and an exception anywhere
    ''' ends the chain without PatternSent.
    ''' </summary>
    Private Sub PatternReadWrite_AfterWriteDone(Initial As String) Handles Me.AfterWriteDone
        Try
            Dim wArr(0) As String
            ' Each step waits 100 ms first, so a full write takes about 1.7 s, or about 1.9 s with
            ' the two tank-volume steps.
            Thread.Sleep(100)
            ' Order: operation mode, pump volume, forward distance, lower-buffer word, mics
            ' on/off, cleaner volume, the two mix ratios, back-end distance, tank selection, then
            ' the zone blocks.
            If Initial = mPatternName.ToString Then
                wArr = New String() {mPattern.CleanOilBoth.ToString}
                Dim mAddress = New Omron.OmronPlcAddress("D" & mOperationMode.ToString, wArr.Length)
                Console.WriteLine("D" & mOperationMode.ToString)
                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mOperationMode.ToString)
            ElseIf Initial = mOperationMode.ToString Then
                wArr = New String() {mPattern.FVPB.ToString}
                Dim mAddress = New Omron.OmronPlcAddress("D" & mPumpVolume.ToString, wArr.Length)
                Console.WriteLine("D" & mPumpVolume.ToString)
                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mPumpVolume.ToString)
            ElseIf Initial = mPumpVolume.ToString Then
                wArr = New String() {mPattern.Travel.ToString}
                Dim mAddress = New Omron.OmronPlcAddress("D" & mForwardDistance.ToString, wArr.Length)
                Console.WriteLine("D" & mForwardDistance.ToString)
                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mForwardDistance.ToString)
            ElseIf Initial = mForwardDistance.ToString Then
                wArr = New String() {mPattern.AdvanceBufferDrop.ToString}
                Dim mAddress = New Omron.OmronPlcAddress("D" & mLowerBufferBrsuhInReverse.ToString, wArr.Length)
                Console.WriteLine("D" & mLowerBufferBrsuhInReverse.ToString)
                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mLowerBufferBrsuhInReverse.ToString)

            ElseIf Initial = mLowerBufferBrsuhInReverse.ToString Then

                wArr = New String() {mPattern.MicsPerLoadOnOff.ToString}
                Dim mAddress = New Omron.OmronPlcAddress("D" & mMicsPerLoadOnOff.ToString, wArr.Length)
                Console.WriteLine("D" & mMicsPerLoadOnOff.ToString)
                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mMicsPerLoadOnOff.ToString)

            ElseIf Initial = mMicsPerLoadOnOff.ToString Then
                wArr = New String() {mPattern.CleanerVolPercent.ToString}
                Dim mAddress = New Omron.OmronPlcAddress("D" & mCleanerVolPercent.ToString, wArr.Length)
                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mCleanerVolPercent.ToString)

            ElseIf Initial = mCleanerVolPercent.ToString Then

                wArr = New String() {mPattern.CleanerRatioMainMix.ToString}
                Dim mAddress = New Omron.OmronPlcAddress("D" & mCleanerRatioMainMix.ToString, wArr.Length)
                Console.WriteLine("DD" & mCleanerRatioMainMix.ToString)
                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mCleanerRatioMainMix.ToString)
            ElseIf Initial = mCleanerRatioMainMix.ToString Then
                wArr = New String() {mPattern.CleanerRatioBackEndMix.ToString}
                Dim mAddress = New Omron.OmronPlcAddress("D" & mCleanerRatioBackEndMix.ToString, wArr.Length)
                Console.WriteLine("DD" & mCleanerRatioBackEndMix.ToString)
                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mCleanerRatioBackEndMix.ToString)
            ElseIf Initial = mCleanerRatioBackEndMix.ToString Then
                wArr = New String() {mPattern.CleanerRatioBackEndDistance.ToString}
                Dim mAddress = New Omron.OmronPlcAddress("D" & mCleanerRatioBackEndDistance.ToString, wArr.Length)
                Console.WriteLine("DD" & mCleanerRatioBackEndDistance.ToString)
                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mCleanerRatioBackEndDistance.ToString)

            ElseIf Initial = mCleanerRatioBackEndDistance.ToString Then
                wArr = New String() {mPattern.TankSelection.ToString}
                Dim mAddress = New Omron.OmronPlcAddress("D" & mTankSelection.ToString, wArr.Length)
                Console.WriteLine("DD" & mTankSelection.ToString)
                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mTankSelection.ToString)
            ElseIf Initial = mTankSelection.ToString Then
                Threading.Thread.Sleep(5)
                ' One 60-word write from the forward start/stop base covers both the forward and
                ' the reverse pairs of the slot.
                Dim mAddress = New Omron.OmronPlcAddress("D" & mSFLeftDM, 60)
                ReDim wArr(StartStop.Length - 1)
                For x = 0 To wArr.Length - 1
                    wArr(x) = StartStop(x).ToString
                Next
                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mSFLeftDM)

            ElseIf Initial = mSFLeftDM.ToString Then
                ' The 30-word zone blocks likewise cover forward and reverse at once, with the
                ' reverse half starting 15 words in.
                Dim mAddress As New Omron.OmronPlcAddress("D" & mSFLoadsDM, 30)
                ReDim wArr(Loads.Length - 1)
                For x = 0 To wArr.Length - 1
                    wArr(x) = Loads(x).ToString
                Next
                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mSFLoadsDM)
            ElseIf Initial = mSFLoadsDM.ToString Then
                Dim mAddress As New Omron.OmronPlcAddress("D" & mSFSpeedDM, 30)
                ReDim wArr(Speeds.Length - 1)
                For x = 0 To wArr.Length - 1
                    wArr(x) = Speeds(x).ToString
                Next
                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mSFSpeedDM)
            ElseIf Initial = mSFSpeedDM.ToString Then
                Dim mAddress As New Omron.OmronPlcAddress("D" & mSFFootageDM, 30)
                ReDim wArr(EndFootage.Length - 1)
                For x = 0 To wArr.Length - 1
                    wArr(x) = EndFootage(x).ToString
                Next
                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mSFFootageDM)
            ElseIf Initial = mSFFootageDM.ToString Then
                Dim mAddress = New Omron.OmronPlcAddress("D" & mFMicsPerLoadDM, 30)
                Console.WriteLine("D" & mFMicsPerLoadDM)
                ReDim wArr(MicsPerLoad.Length - 1)
                ' When mics per load is off, all 30 words get the pattern's FVPB value.
                If IsMicsPerBoardOn Then

                    For x = 0 To wArr.Length - 1
                        wArr(x) = MicsPerLoad(x).ToString
                    Next
                Else
                    For x = 0 To wArr.Length - 1
                        wArr(x) = mPattern.FVPB.ToString
                    Next
                End If


                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mFMicsPerLoadDM)
            ElseIf Initial = mFMicsPerLoadDM.ToString Then
                Dim mAddress = New Omron.OmronPlcAddress("D" & mFBufferSpeedDM, 30)
                ReDim wArr(BufferSpeed.Length - 1)
                ' Listed models get the bare buffer speed; the others get a four-character word,
                ' e.g. tank 2 and speed 3 become "0203", which the read side splits back into "02"
                ' and "03".
                Select Case mModel
                    Case MachineFunctions.MachineAndModel.WalkerF14, MachineFunctions.MachineAndModel.WalkerF15, MachineFunctions.MachineAndModel.WalkerF15A, MachineFunctions.MachineAndModel.WalkerF15C,
                        MachineFunctions.MachineAndModel.FLEXF14, MachineFunctions.MachineAndModel.FLEXF15, MachineFunctions.MachineAndModel.FLEXF15A, MachineFunctions.MachineAndModel.FLEXF15C

                        For x = 0 To wArr.Length - 1
                            wArr(x) = BufferSpeed(x).ToString
                        Next
                    Case Else
                        Dim TankVal(Tank.Length - 1) As String
                        Dim BufferVal(BufferSpeed.Length - 1) As String

                        For x = 0 To wArr.Length - 1
                            wArr(x) = "0" & Tank(x).ToString & "0" & BufferSpeed(x).ToString
                        Next
                End Select

                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mFBufferSpeedDM)
            ElseIf Initial = mFBufferSpeedDM.ToString Then
                ' Only these models get the two tank-volume writes before the date; every other
                ' model writes the date and finishes at once.
                Select Case mModel

                    Case MachineFunctions.MachineAndModel.WalkerF16, MachineFunctions.MachineAndModel.WalkerF20, MachineFunctions.MachineAndModel.WalkerF21, MachineFunctions.MachineAndModel.WalkerF21A, MachineFunctions.MachineAndModel.WalkerF22, MachineFunctions.MachineAndModel.WalkerF22A, MachineFunctions.MachineAndModel.WalkerF16A,
                            MachineFunctions.MachineAndModel.WalkerF22B, MachineFunctions.MachineAndModel.WalkerF17, MachineFunctions.MachineAndModel.WalkerF23, MachineFunctions.MachineAndModel.WalkerF23A,
                            MachineFunctions.MachineAndModel.WalkerF40, MachineFunctions.MachineAndModel.WalkerF41, MachineFunctions.MachineAndModel.WalkerF41A, MachineFunctions.MachineAndModel.WalkerF24, MachineFunctions.MachineAndModel.WalkerF42,
                            MachineFunctions.MachineAndModel.WalkerF25, MachineFunctions.MachineAndModel.WalkerF43, MachineFunctions.MachineAndModel.WalkerF26, MachineFunctions.MachineAndModel.WalkerF26A, MachineFunctions.MachineAndModel.WalkerF26B, MachineFunctions.MachineAndModel.WalkerF43A,
                            MachineFunctions.MachineAndModel.WalkerF26C, MachineFunctions.MachineAndModel.WalkerF27, MachineFunctions.MachineAndModel.WalkerF44, MachineFunctions.MachineAndModel.WalkerF26D, MachineFunctions.MachineAndModel.WalkerF44A, MachineFunctions.MachineAndModel.WalkerF27A, MachineFunctions.MachineAndModel.WalkerF45, MachineFunctions.MachineAndModel.WalkerF45A,
                            MachineFunctions.MachineAndModel.FLEXF16, MachineFunctions.MachineAndModel.FLEXF20, MachineFunctions.MachineAndModel.FLEXF21, MachineFunctions.MachineAndModel.FLEXF21A, MachineFunctions.MachineAndModel.FLEXF22, MachineFunctions.MachineAndModel.FLEXF22A, MachineFunctions.MachineAndModel.FLEXF16A,
                            MachineFunctions.MachineAndModel.FLEXF22B, MachineFunctions.MachineAndModel.FLEXF17, MachineFunctions.MachineAndModel.FLEXF23, MachineFunctions.MachineAndModel.FLEXF23A,
                            MachineFunctions.MachineAndModel.FLEXF40, MachineFunctions.MachineAndModel.FLEXF41, MachineFunctions.MachineAndModel.FLEXF41A, MachineFunctions.MachineAndModel.FLEXF24, MachineFunctions.MachineAndModel.FLEXF42,
                            MachineFunctions.MachineAndModel.FLEXF25, MachineFunctions.MachineAndModel.FLEXF43, MachineFunctions.MachineAndModel.FLEXF26, MachineFunctions.MachineAndModel.FLEXF26A, MachineFunctions.MachineAndModel.FLEXF26B, MachineFunctions.MachineAndModel.FLEXF43A,
                            MachineFunctions.MachineAndModel.FLEXF26C, MachineFunctions.MachineAndModel.FLEXF27, MachineFunctions.MachineAndModel.FLEXF44, MachineFunctions.MachineAndModel.FLEXF26D, MachineFunctions.MachineAndModel.FLEXF44A, MachineFunctions.MachineAndModel.FLEXF27A, MachineFunctions.MachineAndModel.FLEXF45, MachineFunctions.MachineAndModel.FLEXF45A
                        wArr = New String() {CommonData.TankA_Volume}
                        Dim mAddress = New Omron.OmronPlcAddress("D" & mTankA_Volume.ToString, wArr.Length)
                        Console.WriteLine("DD" & mTankA_Volume.ToString)
                        mOmron.WriteData(mAddress, wArr)
                        RaiseEvent AfterWriteDone(mTankA_Volume.ToString)

                    ' Month, day and the last two digits of the year go to three fixed addresses
                    ' shared by all slots, and PatternSent ends the chain.
                    Case Else
                        Dim MonthVal As String = Now.Month.ToString
                        Dim DayVal As String = Now.Day.ToString
                        Dim YearVal As String = Now.Year.ToString.Substring(2, 2)
                        mOmron.WriteData("D23070", MonthVal)
                        mOmron.WriteData("D23072", DayVal)
                        mOmron.WriteData("D23074", YearVal)

                        RaiseEvent PatternSent()
                End Select

            ElseIf Initial = mTankA_Volume.ToString Then
                wArr = New String() {CommonData.TankB_Volume}
                Dim mAddress = New Omron.OmronPlcAddress("D" & mTankB_Volume.ToString, wArr.Length)
                Console.WriteLine("DD" & mTankB_Volume.ToString)
                mOmron.WriteData(mAddress, wArr)
                RaiseEvent AfterWriteDone(mTankB_Volume.ToString)
            ElseIf Initial = mTankB_Volume.ToString Then
                Dim MonthVal As String = Now.Month.ToString
                Dim DayVal As String = Now.Day.ToString
                Dim YearVal As String = Now.Year.ToString.Substring(2, 2)
                mOmron.WriteData("D23070", MonthVal)
                mOmron.WriteData("D23072", DayVal)
                mOmron.WriteData("D23074", YearVal)

                RaiseEvent PatternSent()
            End If

        Catch ex As Exception

        End Try

    End Sub

End Class
