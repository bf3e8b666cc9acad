' Moves lane-machine patterns between a PLC and this program through a PLCTC connection, one
' numbered slot at a time. A read starts in ReadPattern, which requests the slot's name block.
' From then on, each AfterReadDone requests the next block, and ReadDone decodes each reply into
' mPattern. When the reverse screens run out, the values are copied into the shared DataSet and
' GotPattern or GotPatternDataset is raised. A send starts in SendPattern, which flattens mPattern
' into the shared CommonData arrays and writes the name; each AfterWriteDone then writes the next
' block until PatternSent is raised. Every address is a per-slot base plus (slot - 1) times a
' stride, and the handlers choose the next step by matching the reported start address against
' those fields.
Imports System.IO.Ports
Imports System.Windows.Forms
''' <summary>
''' Raises the connection events of CommonData.MachinePatternConnectionTC. The read and write chains
''' share the address fields, mPattern and ds, so starting a second read or send resets these under
''' the one in progress.
''' </summary>
Public Class ReadWrite
    Implements CommonData.MachinePatternConnectionTC
    ''' <summary>
    ''' Copied into IsMicsPerBoardOn at the start of each read and send. When False, every screen's
    ''' mics per load is taken from FVPB on both read and write, instead of the per-screen values.
    ''' </summary>
    Private mUseMicsPerLoad As Boolean
    ''' <summary>
    ''' These four texts are handed to each new PatternMicsPerLoad in ReadPattern as its defaults.
    ''' mTankA and mTankB also go straight into PatternVals 324 and 325, so those rows show these
    ''' values and not anything read from the PLC.
    ''' </summary>
    Private mDefaultMicroliters As String
    Private mDefaultCleanerratio As String
    Private mTankA As String
    Private mTankB As String
    Private mMT As String
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach to it. Its ReadDone, AfterReadDone,
    ''' AfterWriteDone, ReadError and WriteError events drive the whole read and write sequence.
    ''' </summary>
    Private WithEvents mPLCTC As PLCTC
    ''' <summary>
    ''' Shared by OpenPattern, InstantiateTable and GetPatternAsDataset. Opening a file or calling
    ''' Read30 replaces whatever DataSet was held before.
    ''' </summary>
    Private ds As DataSet
    Public PLC_MatchesBradatix As Boolean
    ''' <summary>
    ''' The field initializer runs before the constructor body sets mUseMicsPerLoad, so this starts
    ''' as False. ReadPattern and SendPattern refresh it before it is used.
    ''' </summary>
    Private IsMicsPerBoardOn As Boolean = mUseMicsPerLoad
    ''' <summary>
    ''' Set to Reading or Writing when a read or send begins; the handlers route by address, not by
    ''' this value.
    ''' </summary>
    Private mAction As CurrentAction
    Private mCheckMachine As Boolean
    Private mPassword As Boolean

    ''' <summary>
    ''' The pattern being read or sent. ReadPattern replaces it with a fresh object, and Send30
    ''' resends whatever it currently holds.
    ''' </summary>
    Private mPattern As PatternMicsPerLoad
    ''' <summary>
    ''' One-based slot number. Slot 1 uses the base addresses unchanged, and each higher slot adds
    ''' its stride once per step.
    ''' </summary>
    Private mSlot As Integer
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
    ''' <summary>
    ''' False until the first single read of the reverse footage base has been routed. That read
    ''' supplies RTravel, and later replies from the same address range are treated as reverse
    ''' screen footage instead.
    ''' </summary>
    Private mCheckRTravel As Boolean
    Private mWriteIndex As Integer
    Private mZeros As Boolean = False
    ''' <summary>
    ''' Holds an address, not a name: the 20-word name block at 15000 + (slot - 1) * 20, so slot 2
    ''' uses 15020.
    ''' </summary>
    Private mPatternName As Integer

    ''' <summary>
    ''' Start of the 20-word settings block. Slot 1 covers 1940 through 1959; the pump, distance,
    ''' cleaner and tank addresses below fall inside this range.
    ''' </summary>
    Private mInitialSettingsGrid As Integer
    Private mInitialSettingsToReadWrite As Integer
    Private mOperationMode As Integer
    Private OperationModeDM As Integer
    Private mPumpVolume As Integer
    Private mForwardDistance As Integer
    Private mLowerBufferBrsuhInReverse As Integer
    ''' <summary>
    ''' The *DM fields stay at the slot's base addresses while the cursors above move. Both handlers
    ''' test ranges against them: +28 spans 15 start/stop pairs, and +14 spans 15 single words.
    ''' </summary>
    Private mInitalDMToReadWrite As Integer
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
    ''' <summary>
    ''' Three words per slot starting at 9470. DateVals receives the month, the day and the last two
    ''' digits of the four-digit year. The date fields are captured when this object is created, not
    ''' when a send runs.
    ''' </summary>
    Private mDateStampStartDM As Integer
    Private MonthInt As Integer = Now.Month
    Private DayInt As Integer = Now.Day
    Private YearStr As String = CStr(Now.Year).Substring(2, 2)
    Private DateVals(2) As Integer
    Private mForwardCount As Integer = 0
    Private mReverseCount As Integer = 0
    ''' <summary>
    ''' These initial numbers are replaced by per-slot addresses in SendPattern and ReadPattern
    ''' before any read or write uses them. The on/off and cleaner-volume addresses step by 1 per
    ''' slot, so slot 3 uses 7742 and 7772.
    ''' </summary>
    Private mMicsPerLoadOnOff As Integer = 0
    Private mCleanerVolPercent As Integer = 1
    Private mCleanerRatioMainMix As Integer = 4
    Private mCleanerRatioBackEndMix As Integer = 4
    Private mCleanerRatioBackEndDistance As Integer = 59
    Private mTankSelection As Integer = 4
    ''' <summary>
    ''' Compared against plain numbers and named members. It selects how buffer speed and tank are
    ''' packed into one word, and whether the two tank volume words are written.
    ''' </summary>
    Private mModel As MachineFunctions.MachineAndModel
    ''' <summary>
    ''' Addresses 9352 + (slot - 1) and 9383 + (slot - 1). They are set only in SendPattern, because
    ''' reads never touch them.
    ''' </summary>
    Private mTankA_Volume As Integer
    Private mTankB_Volume As Integer

    ''' <summary>
    ''' GotPattern fires after each slot finishes reading. GotPatternDataset fires only after slot
    ''' 30, the last DataSet column.
    ''' </summary>
    Public Event GotPattern(ByVal Slot As Integer) Implements CommonData.MachinePatternConnectionTC.GotPattern
    Public Event GotPatternDataset(ByVal data As System.Data.DataSet) Implements CommonData.MachinePatternConnectionTC.GotPatternDataset
    Public Event PatternSent(ByVal Slot As Integer) Implements CommonData.MachinePatternConnectionTC.PatternSent
    Public Event PatternTimedOut(ByVal Message As String, ByVal Type As CommonData.MachinePatternConnectionTC.PatternTimeoutType) Implements CommonData.MachinePatternConnectionTC.PatternTimedOut
    Public Event GotError(ByVal Message As String) Implements CommonData.MachinePatternConnectionTC.GotError

    Public Sub New(ByVal commPort As String, ByVal model As MachineFunctions.MachineAndModel, UseMicsPerLoad As Boolean, DefaultMicroliters As String, DefaultCleanerratio As String, TankA As String, TankB As String, MT As String, ByVal PortStatus As Integer)
        ' The MT text is saved into the application settings before the PLC connection is created.
        My.Settings.MT = MT
        ' Creating the connection here attaches every Handles handler in this class to it.
        mPLCTC = New PLCTC(commPort, PortStatus)
        mAction = CurrentAction.None
        mModel = model
        mUseMicsPerLoad = UseMicsPerLoad
        mDefaultMicroliters = DefaultMicroliters
        mDefaultCleanerratio = DefaultCleanerratio
        mTankA = TankA
        mTankB = TankB
        mMT = MT
    End Sub

    ''' <summary>
    ''' Assigning a new PLCTC through this property goes through the WithEvents field. That moves
    ''' all the Handles handlers from the old connection to the new one.
    ''' </summary>
    Public Property PLC() As PLCTC
        Get
            Return mPLCTC
        End Get
        Set(ByVal value As PLCTC)
            mPLCTC = value
        End Set
    End Property
    ''' <summary>
    ''' Shows a file dialog for .pat files. On OK it loads the file as XML into a new DataSet, keeps
    ''' that DataSet in ds and returns it. On Cancel no Return runs, so the caller gets Nothing and
    ''' ds keeps its previous value.
    ''' </summary>
    Public Function OpenPattern() As System.Data.DataSet
        Dim fileDlg As New OpenFileDialog()
        fileDlg.DefaultExt = "pat"
        fileDlg.Filter = "Pattern Files (*.pat)|*.pat"
        fileDlg.RestoreDirectory = True
        Dim result As System.Windows.Forms.DialogResult = fileDlg.ShowDialog


        If result = Windows.Forms.DialogResult.OK Then
            ds = Nothing
            ds = New System.Data.DataSet
            ds.ReadXml(fileDlg.FileName)
            Return ds
        Else

        End If
    End Function
    Private Function ValidatePatternName(ByVal PatternName As String) As String
    End Function
    ''' <summary>
    ''' Returns the text "True" or "False", not a Boolean. It answers "False" at the first character
    ''' that is not a letter, whitespace or number, and an empty string gives "True".
    ''' </summary>
    Private Function CheckForAlphaCharacters(ByVal StringToCheck As String) As String
        ' Check Pattern Name For Letters, White Spaces And Numbers
        For N As Integer = 0 To StringToCheck.Length - 1
            If Char.IsLetter(StringToCheck.Chars(N)) = False Then
                If Char.IsWhiteSpace(StringToCheck.Chars(N)) = False Then
                    If Char.IsNumber(StringToCheck.Chars(N)) = False Then
                        Return CStr(False)
                    End If
                End If
            End If
        Next
        Return CStr(True)
    End Function
    ''' <summary>
    ''' Keeps only letters, whitespace and digits, so "Lane-1" becomes "Lane1". If nothing is kept
    ''' the result is an empty string.
    ''' </summary>
    Private Function CheckForLettersNumberSpaces(ByVal StringToCheck As String) As String
        Dim NewString As String = ""
        ' Check Pattern Name For Letters, White Spaces And Numbers
        For N As Integer = 0 To StringToCheck.Length - 1
            If Char.IsLetter(StringToCheck.Chars(N)) = True Then
                NewString &= StringToCheck.Chars(N)
            ElseIf Char.IsWhiteSpace(StringToCheck.Chars(N)) = True Then
                NewString &= StringToCheck.Chars(N)
            ElseIf Char.IsNumber(StringToCheck.Chars(N)) = True Then
                NewString &= StringToCheck.Chars(N)

            End If
        Next
        Return NewString
    End Function
    ''' <summary>
    ''' The name is cut to letters, digits and whitespace, then truncated or padded with spaces to
    ''' 40 characters and converted to hex. The first 80 hex digits are kept, split into
    ''' CInt(80 / 4) = 20 four-digit words.
    ''' </summary>
    Private Sub WrtitePatternName(ByVal DM As String, ByVal PatternName As String)
        ' Underscores are dropped by this filter. That lets the "_" padding below be turned into
        ' spaces without touching anything the user typed.
        Dim CheckedString As String = CheckForLettersNumberSpaces(PatternName)
        PatternName = CheckedString
        'check PatternName for length and change to 40 characters stringtohex should make 80 each pair should be a word int DM 
        If PatternName.Length > 40 Then
            ' Removes one character from the end per pass until exactly 40 remain.
            While PatternName.Length > 40
                PatternName = PatternName.Remove(PatternName.Length - 1, 1)
            End While
        End If
        ' Pads to 40 characters. "Lane 1" (6 characters) gets 34 padding characters, which all
        ' become spaces on the next line.
        While PatternName.Length < 40
            PatternName = PatternName.Insert(PatternName.Length, "_")
        End While

        PatternName = PatternName.Replace("_", " ")
        Dim tempS As String = StringToHex(PatternName)
        While tempS.Length > 80
            tempS = tempS.Remove(tempS.Length - 1, 1)
        End While
        Dim CountOfWordsInMachine As Integer = CInt(tempS.Length / 4)
        Dim ArrayOfWords(CountOfWordsInMachine - 1) As String
        Dim Counter As Integer = 0
        ' Step 4 walks the hex text four digits at a time, and X / 4 is the word index, so digits
        ' 0–3 go to word 0 and digits 76–79 go to word 19.
        For X As Integer = 0 To tempS.Length - 1 Step 4
            ArrayOfWords(Counter) = tempS.Substring(X, 4)
            Counter += 1
        Next
        ' This write starts the send chain: its AfterWriteDone reports the name address, which
        ' leads to the settings block next.
        mPLCTC.WriteStringInHex(PLCTC.MemoryType.DM, DM, CountOfWordsInMachine, ArrayOfWords)
    End Sub
    ''' <summary>
    ''' Prepares every address for the slot and starts the write chain. PopulatePatternArrays must
    ''' run before the first write, because the later blocks are copied straight from the CommonData
    ''' arrays it fills.
    ''' </summary>
    Public Sub SendPattern(ByVal slot As Integer, ByVal pattern As PatternMicsPerLoad)
        IsMicsPerBoardOn = mUseMicsPerLoad
        Me.mSlot = slot
        Me.mAction = CurrentAction.Writing
        mPattern = pattern
        PopulatePatternArrays()
        mWriteIndex = 0

        mCheckRTravel = False
        ' Start/stop pairs take 60 words per slot and the other tables take 30 per slot, half
        ' forward and half reverse. Slot 3 gives mSFLeft 2820, mSRLeft 2850, mSFLoads 5810 and
        ' mSRLoads 5825.
        mSFLeft = 2700 + ((mSlot - 1) * 60)
        mSFRight = 2701 + ((mSlot - 1) * 60)
        mSFLoads = 5750 + ((mSlot - 1) * 30)
        mSFSpeed = 6800 + ((mSlot - 1) * 30)
        mSFFootage = 4700 + ((mSlot - 1) * 30)
        mSRLeft = 2730 + ((mSlot - 1) * 60)
        mSRRight = 2731 + ((mSlot - 1) * 60)
        mSRLoads = 5765 + ((mSlot - 1) * 30)
        mSRSpeed = 6815 + ((mSlot - 1) * 30)
        mSRFootage = 4715 + ((mSlot - 1) * 30)
        mFMicsPerLoad = 950 + ((mSlot - 1) * 30)
        mRMicsPerLoad = 965 + ((mSlot - 1) * 30)
        mFBufferSpeed = 40 + ((mSlot - 1) * 30)
        mRBufferSpeed = 55 + ((mSlot - 1) * 30)

        ' AfterWriteDone compares the reported address against these DM copies, so they must match
        ' the addresses the writes below use.
        mSFLeftDM = 2700 + ((mSlot - 1) * 60)
        mSFRightDM = 2701 + ((mSlot - 1) * 60)
        mSFLoadsDM = 5750 + ((mSlot - 1) * 30)
        mSFSpeedDM = 6800 + ((mSlot - 1) * 30)
        mSFFootageDM = 4700 + ((mSlot - 1) * 30)
        mSRLeftDM = 2730 + ((mSlot - 1) * 60)
        mSRRightDM = 2731 + ((mSlot - 1) * 60)
        mSRLoadsDM = 5765 + ((mSlot - 1) * 30)
        mSRSpeedDM = 6815 + ((mSlot - 1) * 30)
        mSRFootageDM = 4715 + ((mSlot - 1) * 30)

        mPatternName = 15000 + ((mSlot - 1) * 20)

        ' For slot 1 the grid block writes 1940–1959. The single-word writes that follow it land
        ' inside that range, and they run later, so they win. Pump volume at 1943 rewrites grid
        ' index 3 and forward distance at 1944 rewrites index 4. The others replace the grid's
        ' Open1, AdvanceBufferDrop, TankSelection, Open4 and Open5 positions at 1949, 1955, 1956,
        ' 1958 and 1959.
        mInitialSettingsGrid = 1940 + ((mSlot - 1) * 20)
        mOperationMode = 1940 + ((mSlot - 1) * 20)
        mPumpVolume = 1943 + ((mSlot - 1) * 20)
        mForwardDistance = 1944 + ((mSlot - 1) * 20)
        mLowerBufferBrsuhInReverse = 1955 + ((mSlot - 1) * 20)
        mDateStampStartDM = 9470 + ((mSlot - 1) * 3)
        DateVals(0) = MonthInt
        DateVals(1) = DayInt
        DateVals(2) = CInt(YearStr)

        mFMicsPerLoadDM = 950 + ((mSlot - 1) * 30)
        mRMicsPerLoadDM = 965 + ((mSlot - 1) * 30)
        mFBufferSpeedDM = 40 + ((mSlot - 1) * 30)
        mRBufferSpeedDM = 55 + ((mSlot - 1) * 30)

        mMicsPerLoadOnOff = 7740 + ((mSlot - 1) * 1)
        mCleanerVolPercent = 7770 + ((mSlot - 1) * 1)
        mCleanerRatioMainMix = 1958 + ((mSlot - 1) * 20)
        mCleanerRatioBackEndMix = 1959 + ((mSlot - 1) * 20)
        mCleanerRatioBackEndDistance = 1949 + ((mSlot - 1) * 20)
        mTankSelection = 1956 + ((mSlot - 1) * 20)
        ' Each slot owns one word in each of the two tank volume tables.
        mTankA_Volume = CInt(9352 + (mSlot - 1))
        mTankB_Volume = CInt(9383 + (mSlot - 1))
        Dim PatternName As String = mPattern.Pattern
        ' Dots would be dropped by the character filter in WrtitePatternName. Turning them into
        ' spaces keeps "Lane.1" as "Lane 1" instead of "Lane1", and the changed name is stored
        ' back on mPattern.
        PatternName = PatternName.Replace(".", " ")
        mPattern.Pattern = PatternName
        WrtitePatternName(mPatternName.ToString, mPattern.Pattern)
    End Sub

    ''' <summary>
    ''' Matches PLCTC.Write, so the handler below can call the next block write through one
    ''' variable.
    ''' </summary>
    Public Delegate Sub delWriteDMBlock(ByVal type As PLCTC.MemoryType, ByVal Initial As String, ByVal Length As Integer, ByVal Values() As Integer)
    ''' <summary>
    ''' Each finished write selects the next one by its start address. The fixed order is: name,
    ''' settings grid, pump volume, forward distance, buffer drop, mics on/off, cleaner volume, two
    ''' cleaner ratios, cleaner distance, tank selection, start/stop, loads, speeds, footage, mics
    ''' per load, buffer speed, then tank volumes for some models. An address that matches no branch
    ''' ends the chain without an event.
    ''' </summary>
    Private Sub mPLCTC_AfterWriteDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLCTC.AfterWriteDone
        ' Bound to whichever PLCTC mPLCTC holds at this moment. It is invoked directly, so the
        ' next write starts from inside this handler.
        Dim DelWriteDMAddBlock As New delWriteDMBlock(AddressOf mPLCTC.Write)
        Initial = HexToInteger(Initial).ToString
        Dim test As Integer = CInt(Initial)
        Dim Vals() As Integer = New Integer() {0}
        Console.WriteLine("InitialDBL " & test & "  " & Initial)
        ' Every step pauses 100 ms before issuing the next block. A full send passes through this
        ' handler 17 or 19 times, depending on the model branch at the end.
        Threading.Thread.Sleep(100)


        If Initial = mPatternName.ToString Then
            ' The order of Vals(0)–Vals(19) is exactly the order ReadDone reads back from
            ' values(0)–values(19) of this block, so the settings round-trip.
            Vals = New Integer(19) {}
            Vals(0) = mPattern.CleanOilBoth
            Vals(1) = mPattern.DistanceToEndOfLane
            Vals(2) = mPattern.NoOilNearFouline
            Vals(3) = mPattern.FVPB
            Vals(4) = mPattern.Travel
            Vals(5) = mPattern.StartOil
            Vals(6) = mPattern.StartCleaner
            Vals(7) = mPattern.DropSqueegee
            Vals(8) = mPattern.DropDuster
            Vals(9) = mPattern.Open1
            Vals(10) = mPattern.LastCleanerSquirt
            Vals(11) = mPattern.LiftDuster
            Vals(12) = mPattern.StopDuster
            Vals(13) = mPattern.CleaningDistance
            Vals(14) = mPattern.BufferUpStopDelay
            Vals(15) = mPattern.AdvanceBufferDrop
            Vals(16) = mPattern.TankSelection
            Vals(17) = mPattern.BackEndStripSpeedAdjustment
            Vals(18) = mPattern.Open4
            Vals(19) = mPattern.Open5

            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mInitialSettingsGrid.ToString, 20, Vals)

        ElseIf Initial = mInitialSettingsGrid.ToString Then
            Vals = New Integer(0) {}
            Vals(0) = mPattern.FVPB
            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mPumpVolume.ToString, 1, Vals)
        ElseIf Initial = mPumpVolume.ToString Then
            Vals = New Integer(0) {}
            Vals(0) = mPattern.Travel
            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mForwardDistance.ToString, 1, Vals)
        ElseIf Initial = mForwardDistance.ToString Then
            Vals = New Integer(0) {}
            ' The value is converted to text and back to an Integer; the number written is
            ' unchanged.
            Vals(0) = CInt(mPattern.AdvanceBufferDrop.ToString)
            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mLowerBufferBrsuhInReverse.ToString, 1, Vals)
        ElseIf Initial = mLowerBufferBrsuhInReverse.ToString Then
            Vals = New Integer(0) {}
            Vals(0) = CInt(mPattern.MicsPerLoadOnOff.ToString)
            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mMicsPerLoadOnOff.ToString, 1, Vals)
        ElseIf Initial = mMicsPerLoadOnOff.ToString Then
            Vals = New Integer(0) {}
            Vals(0) = CInt(mPattern.CleanerVolPercent.ToString)
            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mCleanerVolPercent.ToString, 1, Vals)
        ElseIf Initial = mCleanerVolPercent.ToString Then
            Vals = New Integer(0) {}
            Vals(0) = CInt(mPattern.CleanerRatioMainMix.ToString)
            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mCleanerRatioMainMix.ToString, 1, Vals)
        ElseIf Initial = mCleanerRatioMainMix.ToString Then
            Vals = New Integer(0) {}
            Vals(0) = CInt(mPattern.CleanerRatioBackEndMix.ToString)
            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mCleanerRatioBackEndMix.ToString, 1, Vals)
        ElseIf Initial = mCleanerRatioBackEndMix.ToString Then
            Vals = New Integer(0) {}
            Vals(0) = CInt(mPattern.CleanerRatioBackEndDistance.ToString)
            ' For slot 1 this address is 1949, which is grid position 9, so the cleaner distance
            ' replaces the Open1 value written by the grid block.
            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mCleanerRatioBackEndDistance.ToString, 1, Vals)

        ElseIf Initial = mCleanerRatioBackEndDistance.ToString Then
            Vals = New Integer(0) {}
            Vals(0) = CInt(mPattern.TankSelection.ToString)
            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mTankSelection.ToString, 1, Vals)

        ElseIf Initial = mTankSelection.ToString Then
            Threading.Thread.Sleep(5)
            ' The 60 words hold the forward start/stop pairs first and the reverse pairs second;
            ' the reverse pairs begin at mSRLeftDM, which is the base + 30.
            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mSFLeftDM.ToString, 60, CommonData.StartStop)

        ElseIf Initial = mSFLeftDM.ToString Then
            ' The 30 words at the forward loads base also fill the reverse loads, since mSRLoadsDM
            ' is the base + 15. The speed, footage, mics and buffer blocks that follow use the
            ' same split.
            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mSFLoadsDM, 30, CommonData.Loads)
        ElseIf Initial = mSFLoadsDM.ToString Then
            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mSFSpeedDM, 30, CommonData.Speeds)
        ElseIf Initial = mSFSpeedDM.ToString Then
            ' Footage goes out in tenths, as prepared by the EndFootage array builders: 37.5 feet
            ' is stored as 375.
            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mSFFootageDM, 30, CommonData.EndFootage)
        ElseIf Initial = mSFFootageDM.ToString Then
            'If pump volume is fixed, write it out.
            Vals = New Integer(CommonData.MicsPerLoad.Length - 1) {}
            ' With mics per board on, each screen's value is written. Screens with 0 were already
            ' given FVPB by AddMicsPerLoadArrays. With it off, all 30 words get FVPB.
            If IsMicsPerBoardOn Then
                For X As Integer = 0 To Vals.Length - 1
                    Vals(X) = CInt(CommonData.MicsPerLoad(X).ToString)
                Next
            Else
                For X As Integer = 0 To Vals.Length - 1
                    Vals(X) = CInt(mPattern.FVPB.ToString)
                Next
            End If

            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mFMicsPerLoadDM, 30, Vals)

        ElseIf Initial = mFMicsPerLoadDM.ToString Then
            ' Models numbered 100–102 and 200–202 store buffer speed alone. Every other model
            ' packs the tank and the speed into one decimal word: tank 1 and speed 3 build "0103",
            ' which is stored as 103. TestStringVal and TankOrBufferSpeed split it back on read.
            Select Case mModel
                Case 100, 101, 102, 200, 201, 202
                    Vals = New Integer(CommonData.BufferSpeed.Length - 1) {}

                    For X As Integer = 0 To Vals.Length - 1
                        Vals(X) = CInt(CommonData.BufferSpeed(X).ToString)
                    Next
                Case Else
                    Vals = New Integer(CommonData.BufferSpeed.Length - 1) {}
                    For X As Integer = 0 To Vals.Length - 1
                        Vals(X) = CInt("0" & CommonData.Tank(X).ToString & "0" & CommonData.BufferSpeed(X).ToString)
                    Next
            End Select
            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mFBufferSpeedDM, 30, Vals)
        ElseIf Initial = mFBufferSpeedDM.ToString Then
            'F21 AND 21A AND WALKER CODE HERE
            Select Case mModel
                ' Only these models get the two tank volume words written before PatternSent.
                ' Every other model is finished once the buffer speed block is done.
                Case MachineFunctions.MachineAndModel.WalkerF16, MachineFunctions.MachineAndModel.WalkerF20, MachineFunctions.MachineAndModel.FLEXF16, MachineFunctions.MachineAndModel.FLEXF21, MachineFunctions.MachineAndModel.WalkerF21, MachineFunctions.MachineAndModel.WalkerF21A, MachineFunctions.MachineAndModel.FLEXF20, MachineFunctions.MachineAndModel.FLEXF21A
                    Vals = New Integer(0) {}
                    Vals(0) = CInt(CommonData.TankA_Volume)
                    DelWriteDMAddBlock(PLCTC.MemoryType.DM, mTankA_Volume, 1, Vals)
                Case Else
                    RaiseEvent PatternSent(mSlot)
            End Select
        ElseIf Initial = mTankA_Volume.ToString Then
            Vals = New Integer(0) {}
            Vals(0) = CInt(CommonData.TankB_Volume)
            DelWriteDMAddBlock(PLCTC.MemoryType.DM, mTankB_Volume, 1, Vals)
        ElseIf Initial = mTankB_Volume.ToString Then
            ' Last step for the models that write tank volumes.
            RaiseEvent PatternSent(mSlot)
        End If
    End Sub
    ''' <summary>
    ''' PLCTC reports a block with no reply in time (or refused while busy) as ReadError or WriteError.
    ''' </summary>
    Private Sub mPLCTC_ReadError(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLCTC.ReadError
        ' The message names only the slot; the memory type and start address given by PLCTC are
        ' not passed on.
        RaiseEvent PatternTimedOut("No reply reading slot " & mSlot, CommonData.MachinePatternConnectionTC.PatternTimeoutType.Read)
    End Sub
    Private Sub mPLCTC_WriteError(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLCTC.WriteError
        RaiseEvent PatternTimedOut("No reply writing slot " & mSlot, CommonData.MachinePatternConnectionTC.PatternTimeoutType.Write)
    End Sub
    ''' <summary>
    ''' Builds 30 words of forward start/stop pairs: start at index 2i, and 40 - Stop at 2i + 1.
    ''' With Start 3 and Stop 37 the pair is 3, 3. Once ScreensUsed screens are written, the rest
    ''' are set to 2, which reads back as Start 2 and Stop 38. An exception stops filling and leaves
    ''' the rest at 0 from the clear, and the function returns 0. Otherwise it returns element 29.
    ''' </summary>
    Private Function ForwardStartStopDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0

        Array.Clear(CommonData.FStartStop, 0, 30)


        Try
            CommonData.FStartStop(0) = mPattern.Forwards(0).Start
            ' Stored as the distance from 40 boards: Stop 38 becomes 2, and ReadDone reverses this
            ' with 40 - value.
            CommonData.FStartStop(1) = (40 - mPattern.Forwards(0).Stop)
            x += 1
            If x = ScreensUsed Then
                For i As Integer = 2 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(2) = mPattern.Forwards(1).Start
            CommonData.FStartStop(3) = (40 - mPattern.Forwards(1).Stop)
            x += 1
            If x = ScreensUsed Then
                For i As Integer = 4 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(4) = mPattern.Forwards(2).Start
            CommonData.FStartStop(5) = (40 - mPattern.Forwards(2).Stop)
            x += 1
            If x = ScreensUsed Then
                For i As Integer = 6 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(6) = mPattern.Forwards(3).Start
            CommonData.FStartStop(7) = (40 - mPattern.Forwards(3).Stop)
            x += 1
            If x = ScreensUsed Then
                For i As Integer = 8 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(8) = mPattern.Forwards(4).Start
            CommonData.FStartStop(9) = (40 - mPattern.Forwards(4).Stop)
            x += 1
            If x = ScreensUsed Then
                For i As Integer = 10 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If

            CommonData.FStartStop(10) = mPattern.Forwards(5).Start
            CommonData.FStartStop(11) = (40 - mPattern.Forwards(5).Stop)
            x += 1
            If x = ScreensUsed Then
                For i As Integer = 12 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(12) = mPattern.Forwards(6).Start
            CommonData.FStartStop(13) = (40 - mPattern.Forwards(6).Stop)
            x += 1
            If x = ScreensUsed Then
                For i As Integer = 14 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If

            CommonData.FStartStop(14) = mPattern.Forwards(7).Start
            CommonData.FStartStop(15) = (40 - mPattern.Forwards(7).Stop)
            x += 1
            If x = ScreensUsed Then
                For i As Integer = 16 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If

            CommonData.FStartStop(16) = mPattern.Forwards(8).Start
            CommonData.FStartStop(17) = (40 - mPattern.Forwards(8).Stop)
            x += 1
            If x = ScreensUsed Then
                For i As Integer = 18 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(18) = mPattern.Forwards(9).Start
            CommonData.FStartStop(19) = (40 - mPattern.Forwards(9).Stop)
            x += 1
            If x = ScreensUsed Then
                For i As Integer = 20 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(20) = mPattern.Forwards(10).Start
            CommonData.FStartStop(21) = (40 - mPattern.Forwards(10).Stop)
            x += 1
            If x = ScreensUsed Then
                For i As Integer = 22 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(22) = mPattern.Forwards(11).Start
            CommonData.FStartStop(23) = (40 - mPattern.Forwards(11).Stop)
            x += 1
            If x = ScreensUsed Then
                For i As Integer = 24 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(24) = mPattern.Forwards(12).Start
            CommonData.FStartStop(25) = (40 - mPattern.Forwards(12).Stop)
            x += 1
            If x = ScreensUsed Then
                For i As Integer = 26 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(26) = mPattern.Forwards(13).Start
            CommonData.FStartStop(27) = (40 - mPattern.Forwards(13).Stop)
            x += 1
            If x = ScreensUsed Then
                For i As Integer = 28 To 29
                    CommonData.FStartStop(i) = 2
                Next
                Return CommonData.FStartStop(29)
            End If
            CommonData.FStartStop(28) = mPattern.Forwards(14).Start
            CommonData.FStartStop(29) = (40 - mPattern.Forwards(14).Stop)
            x += 1
            If x = ScreensUsed Then
                ' With all 15 screens used, no filling is needed and the last pair is already in
                ' place.
                Return CommonData.FStartStop(29)
            End If
        Catch ex As Exception

        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Same layout and fill rules as the forward version, applied to Reverses and
    ''' CommonData.RStartStop. AddStartStopArrays later places this array at words 30–59.
    ''' </summary>
    Private Function ReverseStartStopDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0

        Array.Clear(CommonData.RStartStop, 0, 30)

        Try
            CommonData.RStartStop(0) = mPattern.Reverses(0).Start
            CommonData.RStartStop(1) = (40 - mPattern.Reverses(0).Stop)
            x = x + 1
            If x = ScreensUsed Then
                For i As Integer = 2 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)

            End If
            CommonData.RStartStop(2) = mPattern.Reverses(1).Start
            CommonData.RStartStop(3) = (40 - mPattern.Reverses(1).Stop)
            x = x + 1
            If x = ScreensUsed Then
                For i As Integer = 4 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)

            End If
            CommonData.RStartStop(4) = mPattern.Reverses(2).Start
            CommonData.RStartStop(5) = (40 - mPattern.Reverses(2).Stop)
            x = x + 1
            If x = ScreensUsed Then
                For i As Integer = 6 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)

            End If
            CommonData.RStartStop(6) = mPattern.Reverses(3).Start
            CommonData.RStartStop(7) = (40 - mPattern.Reverses(3).Stop)
            x = x + 1
            If x = ScreensUsed Then
                For i As Integer = 8 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)

            End If
            CommonData.RStartStop(8) = mPattern.Reverses(4).Start
            CommonData.RStartStop(9) = (40 - mPattern.Reverses(4).Stop)
            x = x + 1
            If x = ScreensUsed Then
                For i As Integer = 10 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)

            End If
            CommonData.RStartStop(10) = mPattern.Reverses(5).Start
            CommonData.RStartStop(11) = (40 - mPattern.Reverses(5).Stop)
            x = x + 1
            If x = ScreensUsed Then
                For i As Integer = 12 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)

            End If
            CommonData.RStartStop(12) = mPattern.Reverses(6).Start
            CommonData.RStartStop(13) = (40 - mPattern.Reverses(6).Stop)
            x = x + 1
            If x = ScreensUsed Then
                For i As Integer = 14 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)

            End If

            CommonData.RStartStop(14) = mPattern.Reverses(7).Start
            CommonData.RStartStop(15) = (40 - mPattern.Reverses(7).Stop)
            x = x + 1
            If x = ScreensUsed Then
                For i As Integer = 16 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)

            End If

            CommonData.RStartStop(16) = mPattern.Reverses(8).Start
            CommonData.RStartStop(17) = (40 - mPattern.Reverses(8).Stop)
            x = x + 1
            If x = ScreensUsed Then
                For i As Integer = 18 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)

            End If
            CommonData.RStartStop(18) = mPattern.Reverses(9).Start
            CommonData.RStartStop(19) = (40 - mPattern.Reverses(9).Stop)
            x = x + 1
            If x = ScreensUsed Then
                For i As Integer = 20 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)

            End If
            CommonData.RStartStop(20) = mPattern.Reverses(10).Start
            CommonData.RStartStop(21) = (40 - mPattern.Reverses(10).Stop)
            x = x + 1
            If x = ScreensUsed Then
                For i As Integer = 22 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)

            End If
            CommonData.RStartStop(22) = mPattern.Reverses(11).Start
            CommonData.RStartStop(23) = (40 - mPattern.Reverses(11).Stop)
            x = x + 1
            If x = ScreensUsed Then
                For i As Integer = 24 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)

            End If
            CommonData.RStartStop(24) = mPattern.Reverses(12).Start
            CommonData.RStartStop(25) = (40 - mPattern.Reverses(12).Stop)
            x = x + 1
            If x = ScreensUsed Then
                For i As Integer = 26 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)

            End If
            CommonData.RStartStop(26) = mPattern.Reverses(13).Start
            CommonData.RStartStop(27) = (40 - mPattern.Reverses(13).Stop)
            x = x + 1
            If x = ScreensUsed Then
                For i As Integer = 28 To 29
                    CommonData.RStartStop(i) = 2
                Next
                Return CommonData.RStartStop(29)

            End If
            CommonData.RStartStop(28) = mPattern.Reverses(14).Start
            CommonData.RStartStop(29) = (40 - mPattern.Reverses(14).Stop)
            x = x + 1
            If x = ScreensUsed Then
                Return CommonData.RStartStop(29)

            End If
        Catch ex As Exception

        End Try
        Return 0
    End Function
    ''' <summary>
    ''' Copies Loads from the first ScreensUsed forward screens, and the remaining entries up to 14
    ''' stay 0. ScreensUsed = 0 gives all zeros. An exception is swallowed and 0 is returned;
    ''' otherwise the result is element 14.
    ''' </summary>
    Private Function ForwardLoadDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.FLoads, 0, 15)


        Try
            While x <> ScreensUsed
                CommonData.FLoads(x) = mPattern.Forwards(x).Loads
                x += 1
            End While
            For y As Integer = x To 14
                CommonData.FLoads(y) = 0
            Next


            Return CommonData.FLoads(14)
        Catch ex As Exception

        End Try
        Return 0

    End Function
    ''' <summary>
    ''' Reverse counterpart of ForwardLoadDMValueArray, filling CommonData.RLoads.
    ''' </summary>
    Private Function ReverseLoadDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.RLoads, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.RLoads(x) = mPattern.Reverses(x).Loads
                x += 1
            End While
            For y As Integer = x To 14
                CommonData.RLoads(y) = 0
            Next


            Return CommonData.RLoads(14)
        Catch ex As Exception

        End Try
        Return 0

    End Function
    ''' <summary>
    ''' Unused screens stay 0 here. AddMicsPerLoadArrays then turns every 0 into FVPB before
    ''' writing.
    ''' </summary>
    Private Function ForwardMicsPerLoadDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.FMicsPerLoad, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.FMicsPerLoad(x) = mPattern.Forwards(x).MicsPerLoad
                x += 1
            End While
            For y As Integer = x To 14
                CommonData.FMicsPerLoad(y) = 0
            Next


            Return CommonData.FMicsPerLoad(14)
        Catch ex As Exception

        End Try
        Return 0

    End Function
    Private Function ReverseMicsPerLoadDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.RMicsPerLoad, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.RMicsPerLoad(x) = mPattern.Reverses(x).MicsPerLoad
                x += 1
            End While
            For y As Integer = x To 14
                CommonData.RMicsPerLoad(y) = 0
            Next


            Return CommonData.RMicsPerLoad(14)
        Catch ex As Exception

        End Try
        Return 0

    End Function
    ''' <summary>
    ''' Unused screens stay 0 here. AddBufferSpeedArrays then turns every 0 into 3.
    ''' </summary>
    Private Function ForwardBufferSpeedDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.FBufferSpeed, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.FBufferSpeed(x) = mPattern.Forwards(x).BufferSpeed
                x += 1
            End While
            For y As Integer = x To 14
                CommonData.FBufferSpeed(y) = 0
            Next


            Return CommonData.FBufferSpeed(14)
        Catch ex As Exception

        End Try
        Return 0

    End Function
    Private Function ReverseBufferSpeedDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.RBufferSpeed, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.RBufferSpeed(x) = mPattern.Reverses(x).BufferSpeed
                x += 1
            End While
            For y As Integer = x To 14
                CommonData.RBufferSpeed(y) = 0
            Next


            Return CommonData.RBufferSpeed(14)
        Catch ex As Exception

        End Try
        Return 0

    End Function
    ''' <summary>
    ''' Tank numbers per forward screen, with unused screens at 0. The values are packed into the
    ''' buffer speed words for models that use the packed format.
    ''' </summary>
    Private Function ForwardTankDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.FTank, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.FTank(x) = mPattern.Forwards(x).Tank
                x += 1
            End While
            For y As Integer = x To 14
                CommonData.FTank(y) = 0
            Next


            Return CommonData.FTank(14)
        Catch ex As Exception

        End Try
        Return 0

    End Function
    Private Function ReverseTankDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.RTank, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.RTank(x) = mPattern.Reverses(x).Tank
                x += 1
            End While
            For y As Integer = x To 14
                CommonData.RTank(y) = 0
            Next


            Return CommonData.RTank(14)
        Catch ex As Exception

        End Try
        Return 0

    End Function
    ''' <summary>
    ''' Unused screens get speed 10 instead of 0.
    ''' </summary>
    Private Function ForwardSpeedDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.FSpeeds, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.FSpeeds(x) = mPattern.Forwards(x).Speed
                x += 1
            End While
            For y As Integer = x To 14
                CommonData.FSpeeds(y) = 10
            Next


            Return CommonData.FSpeeds(14)
        Catch ex As Exception

        End Try
        Return 0

    End Function
    Private Function ReverseSpeedDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0
        Array.Clear(CommonData.RSpeeds, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.RSpeeds(x) = mPattern.Reverses(x).Speed
                x += 1
            End While
            For y As Integer = x To 14
                CommonData.RSpeeds(y) = 10
            Next


            Return CommonData.RSpeeds(14)
        Catch ex As Exception

        End Try
        Return 0

    End Function
    ''' <summary>
    ''' Footage is stored in tenths. Unused forward screens get Travel * 10, so with Travel 60 they
    ''' hold 600. The read chain ends the forward screens when it reads a footage equal to Travel,
    ''' so this fill marks where the forward list stops.
    ''' </summary>
    Private Function ForwardEndFootageDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0

        Array.Clear(CommonData.FEndFootage, 0, 15)
        Try
            While x <> ScreensUsed
                ' CInt rounds half to even, so 37.25 feet becomes 372.5 and is stored as 372.
                CommonData.FEndFootage(x) = CInt(mPattern.Forwards(x).EndFootage * 10)

                x += 1
            End While
            For y As Integer = x To 14
                CommonData.FEndFootage(y) = mPattern.Travel * 10
            Next


            Return CommonData.FEndFootage(14)
        Catch ex As Exception

        End Try
        Return 0

    End Function
    ''' <summary>
    ''' Unused reverse screens get 0. The read chain stops reading reverse screens at the first
    ''' footage of 0, so this fill marks the end of the reverse list.
    ''' </summary>
    Private Function ReverseEndFootageDMValueArray(ByVal ScreensUsed As Integer) As Integer
        Dim x As Integer = 0

        Array.Clear(CommonData.REndFootage, 0, 15)
        Try
            While x <> ScreensUsed
                CommonData.REndFootage(x) = CInt(mPattern.Reverses(x).EndFootage * 10)

                x += 1
            End While
            For y As Integer = x To 14
                CommonData.REndFootage(y) = 0
            Next


            Return CommonData.REndFootage(14)
        Catch ex As Exception

        End Try
        Return 0

    End Function
    ''' <summary>
    ''' Indices 0–14 take the forward values and 15–29 the reverse values, matching the single
    ''' 30-word write at the forward loads base.
    ''' </summary>
    Private Sub AddLoadArrays()
        For x As Integer = 0 To 29
            If x <= 14 Then
                CommonData.Loads(x) = CommonData.FLoads(x)
            Else
                CommonData.Loads(x) = CommonData.RLoads(x - 15)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Joins the 15 forward and 15 reverse values, then gives any screen with 0, including unused
    ''' ones, the pattern's FVPB.
    ''' </summary>
    Private Sub AddMicsPerLoadArrays()
        For x As Integer = 0 To 29
            If x <= 14 Then
                CommonData.MicsPerLoad(x) = CommonData.FMicsPerLoad(x)
            Else
                CommonData.MicsPerLoad(x) = CommonData.RMicsPerLoad(x - 15)
            End If
        Next

        For X As Integer = 0 To 29
            If CommonData.MicsPerLoad(X) = 0 Then CommonData.MicsPerLoad(X) = mPattern.FVPB
        Next
    End Sub
    ''' <summary>
    ''' Joins forward and reverse buffer speeds and replaces every 0 with 3. Read-side models
    ''' 100–102 and 200–202 also map values above 4 to 3.
    ''' </summary>
    Private Sub AddBufferSpeedArrays()
        For x As Integer = 0 To 29
            If x <= 14 Then
                CommonData.BufferSpeed(x) = CommonData.FBufferSpeed(x)
            Else
                CommonData.BufferSpeed(x) = CommonData.RBufferSpeed(x - 15)
            End If
        Next

        For X As Integer = 0 To 29
            If CommonData.BufferSpeed(X) = 0 Then CommonData.BufferSpeed(X) = 3
        Next
    End Sub
    ''' <summary>
    ''' Joins the forward and reverse tank numbers into the 30-entry array used by the packed buffer
    ''' speed write.
    ''' </summary>
    Private Sub AddTankArrays()
        For x As Integer = 0 To 29
            If x <= 14 Then
                CommonData.Tank(x) = CommonData.FTank(x)
            Else
                CommonData.Tank(x) = CommonData.RTank(x - 15)
            End If
        Next

        For X As Integer = 0 To 29
            If CommonData.Tank(X) = 0 Then CommonData.Tank(X) = 0
        Next
    End Sub
    Private Sub AddSpeedArrays()
        For x As Integer = 0 To 29
            If x <= 14 Then
                CommonData.Speeds(x) = CommonData.FSpeeds(x)
            Else
                CommonData.Speeds(x) = CommonData.RSpeeds(x - 15)
            End If
        Next
    End Sub
    Private Sub AddEndFootageArrays()
        For x As Integer = 0 To 29
            If x <= 14 Then
                CommonData.EndFootage(x) = CommonData.FEndFootage(x)
            Else
                CommonData.EndFootage(x) = CommonData.REndFootage(x - 15)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Pairs 0–29 are forward and 30–59 reverse, matching the 60-word start/stop write.
    ''' </summary>
    Private Sub AddStartStopArrays()
        For x As Integer = 0 To 59
            If x <= 29 Then
                CommonData.StartStop(x) = CommonData.FStartStop(x)
            Else
                CommonData.StartStop(x) = CommonData.RStartStop(x - 30)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Runs each per-direction builder first and then joins the results. The Add* methods read the
    ''' F/R arrays, so this order is required. The screen counts come from the pattern's Forwards
    ''' and Reverses lists.
    ''' </summary>
    Private Sub PopulatePatternArrays()
        Dim ForwardScreens As Integer = mPattern.Forwards.Count
        Dim ReverseScreens As Integer = mPattern.Reverses.Count
        Dim FStartStop As Integer = ForwardStartStopDMValueArray(ForwardScreens)
        Dim RStartStop As Integer = ReverseStartStopDMValueArray(ReverseScreens)
        Dim FLoads As Integer = ForwardLoadDMValueArray(ForwardScreens)
        Dim RLoads As Integer = ReverseLoadDMValueArray(ReverseScreens)
        Dim FSpeeds As Integer = ForwardSpeedDMValueArray(ForwardScreens)
        Dim Rspeeds As Integer = ReverseSpeedDMValueArray(ReverseScreens)
        Dim FEndFootage As Integer = ForwardEndFootageDMValueArray(ForwardScreens)
        Dim REndFootage As Integer = ReverseEndFootageDMValueArray(ReverseScreens)
        Dim FMicsPerLoad As Integer = ForwardMicsPerLoadDMValueArray(ForwardScreens)
        Dim RMicsPerLoad As Integer = ReverseMicsPerLoadDMValueArray(ReverseScreens)
        Dim FBufferSpeed As Integer = ForwardBufferSpeedDMValueArray(ForwardScreens)
        Dim RBufferSpeed As Integer = ReverseBufferSpeedDMValueArray(ReverseScreens)
        Dim FTank As Integer = ForwardTankDMValueArray(ForwardScreens)
        Dim RTank As Integer = ReverseTankDMValueArray(ReverseScreens)

        AddStartStopArrays()
        AddLoadArrays()
        AddSpeedArrays()
        AddEndFootageArrays()
        AddMicsPerLoadArrays()
        AddBufferSpeedArrays()
        AddTankArrays()
    End Sub
    ''' <summary>
    ''' Discards any earlier DataSet, including one loaded by OpenPattern, and builds a new empty
    ''' "Data" table.
    ''' </summary>
    Private Sub InstantiateTable()
        If IsNothing(ds) Then
            ds = New DataSet
            MakeTable()
        Else
            ds.Clear()
            ds.Tables.Clear()
            ds = Nothing
            ds = New DataSet
            MakeTable()
        End If
    End Sub
    ''' <summary>
    ''' Starts each call from an empty table. Rows are only created when slot 1 is read, so the
    ''' column of any other slot can only be filled if slot 1 has already been loaded into the same
    ''' table.
    ''' </summary>
    Public Sub Read30(ByVal slot As Integer)
        InstantiateTable()
        ReadPattern(slot)
    End Sub
    Public Sub Send30(ByVal slot As Integer)
        ' Resends the pattern currently in mPattern, which is the one last read or sent.
        SendPattern(slot, mPattern)

    End Sub
    ''' <summary>
    ''' Resets the slot's addresses and cursors and starts the read chain. Each later block is
    ''' requested by AfterReadDone after the previous reply has been handled.
    ''' </summary>
    Public Sub ReadPattern(ByVal slot As Integer)
        IsMicsPerBoardOn = mUseMicsPerLoad
        Me.mAction = CurrentAction.Reading
        'WE NEED TO SET VALUES TO DEFAULT HERE
        Me.mSlot = slot
        ' Starts from a fresh pattern holding the defaults, so no screens from an earlier read are
        ' kept. Loading stays True until the last reverse screen has been read.
        mPattern = New PatternMicsPerLoad(mDefaultMicroliters, mDefaultCleanerratio, mTankA, mTankB)
        mPattern.Loading = True
        Me.mAction = CurrentAction.Reading

        mCheckRTravel = False
        mSFLeft = 2700 + ((mSlot - 1) * 60)
        mSFRight = 2701 + ((mSlot - 1) * 60)
        mSFLoads = 5750 + ((mSlot - 1) * 30)
        mSFSpeed = 6800 + ((mSlot - 1) * 30)
        mSFFootage = 4700 + ((mSlot - 1) * 30)
        mSRLeft = 2730 + ((mSlot - 1) * 60)
        mSRRight = 2731 + ((mSlot - 1) * 60)
        mSRLoads = 5765 + ((mSlot - 1) * 30)
        mSRSpeed = 6815 + ((mSlot - 1) * 30)
        mSRFootage = 4715 + ((mSlot - 1) * 30)
        mFMicsPerLoad = 950 + ((mSlot - 1) * 30)
        mRMicsPerLoad = 965 + ((mSlot - 1) * 30)
        mFBufferSpeed = 40 + ((mSlot - 1) * 30)
        mRBufferSpeed = 55 + ((mSlot - 1) * 30)

        mSFLeftDM = 2700 + ((mSlot - 1) * 60)
        mSFRightDM = 2701 + ((mSlot - 1) * 60)
        mSFLoadsDM = 5750 + ((mSlot - 1) * 30)
        mSFSpeedDM = 6800 + ((mSlot - 1) * 30)
        mSFFootageDM = 4700 + ((mSlot - 1) * 30)
        mSRLeftDM = 2730 + ((mSlot - 1) * 60)
        mSRRightDM = 2731 + ((mSlot - 1) * 60)
        mSRLoadsDM = 5765 + ((mSlot - 1) * 30)
        mSRSpeedDM = 6815 + ((mSlot - 1) * 30)
        mSRFootageDM = 4715 + ((mSlot - 1) * 30)
        mFMicsPerLoadDM = 950 + ((mSlot - 1) * 30)
        mRMicsPerLoadDM = 965 + ((mSlot - 1) * 30)
        mFBufferSpeedDM = 40 + ((mSlot - 1) * 30)
        mRBufferSpeedDM = 55 + ((mSlot - 1) * 30)
        mPatternName = 15000 + ((mSlot - 1) * 20)
        mInitialSettingsGrid = 1940 + ((mSlot - 1) * 20)

        mMicsPerLoadOnOff = 7740 + ((mSlot - 1) * 1)
        mCleanerVolPercent = 7770 + ((mSlot - 1) * 1)
        mCleanerRatioMainMix = 1958 + ((mSlot - 1) * 20)
        mCleanerRatioBackEndMix = 1959 + ((mSlot - 1) * 20)
        mCleanerRatioBackEndDistance = 1949 + ((mSlot - 1) * 20)
        mTankSelection = 1956 + ((mSlot - 1) * 20)
        Try

            ' Only this first 20-word request is issued here. Exceptions thrown by the call are
            ' reported through GotError instead of being raised to the caller.
            mPLCTC.Read(PLCTC.MemoryType.DM, mPatternName.ToString, 20)
        Catch ex As Exception
            RaiseEvent GotError(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Creates the "Data" table with an ItemName column and one column per slot, named Slot1
    ''' through Slot30.
    ''' </summary>
    Public Sub MakeTable()

        Dim c As Integer = 1
        Dim t As DataTable = ds.Tables.Add("Data")
        t.Columns.Add("ItemName")
        For I As Integer = 0 To 29
            t.Columns.Add("Slot" & c.ToString)
            c += 1
        Next
        t = Nothing

    End Sub
    ''' <summary>
    ''' Row cursor for GetPatternAsDataset; it is reset to 0 at the start of every call.
    ''' </summary>
    Dim mRow As Integer = 0

    ''' <summary>
    ''' Decodes each reply by its start address; the branch order matters, because the first match
    ''' wins. Exact matches for the name, settings and cleaner words are checked before the ranges.
    ''' The one-time RTravel check is placed before the reverse footage range, so the first reply
    ''' from that address sets RTravel instead of a screen's footage.
    ''' </summary>
    Private Sub mPLCTC_ReadDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String, ByVal message As String, ByVal values() As Integer, ByVal stringValue() As String) Handles mPLCTC.ReadDone
        ' PLCTC reports the start address as hex text. It is turned into decimal text here so it
        ' can be compared with the address fields.
        Initial = HexToInteger(Initial).ToString
        If Initial = mPatternName.ToString Then
            mCheckMachine = True

            Dim FullPattern As String = ""
            ' The 20 string pieces of the name block are joined in order, then filtered down to
            ' letters, digits and whitespace.
            For X As Integer = 0 To 19
                FullPattern &= stringValue(X)
            Next
            Dim FullPatternLength As Integer = FullPattern.Length

            Dim Pattern As String = CheckForLettersNumberSpaces(FullPattern)
            FullPattern = Pattern
            mPattern.Pattern = FullPattern
        ElseIf CDbl(Initial) = mInitialSettingsGrid Then
            mPattern.CleanOilBoth = values(0)
            mPattern.DistanceToEndOfLane = values(1)
            mPattern.NoOilNearFouline = values(2)
            Try
                ' CorrectPumnpSetting snaps word 3 of the block to a multiple of 5 in the range
                ' 30–55. If the correction throws, FVPB falls back to 40.
                Dim CorrectedNumber As Integer = CorrectPumnpSetting(values(3))
                mPattern.FVPB = CorrectedNumber

            Catch ex As Exception
                mPattern.FVPB = 40
            End Try

            mPattern.Travel = values(4)
            mPattern.StartOil = values(5)
            mPattern.StartCleaner = values(6)
            mPattern.DropSqueegee = values(7)
            mPattern.DropDuster = values(8)
            mPattern.Open1 = values(9)
            mPattern.LastCleanerSquirt = values(10)
            mPattern.LiftDuster = values(11)
            mPattern.StopDuster = values(12)
            mPattern.CleaningDistance = values(13)
            mPattern.BufferUpStopDelay = values(14)
            mPattern.AdvanceBufferDrop = values(15)
            mPattern.TankSelection = values(16)
            mPattern.BackEndStripSpeedAdjustment = values(17)
            mPattern.Open4 = values(18)
            mPattern.Open5 = values(19)

        ElseIf CDbl(Initial) = mMicsPerLoadOnOff Then
            mPattern.MicsPerLoadOnOff = values(0)
        ElseIf CDbl(Initial) = mCleanerVolPercent Then
            mPattern.CleanerVolPercent = values(0)
        ElseIf CDbl(Initial) = mCleanerRatioMainMix Then
            Console.WriteLine("mPattern.CleanerRatioMainMix " & values(0))
            mPattern.CleanerRatioMainMix = values(0)
        ElseIf CDbl(Initial) = mCleanerRatioBackEndMix Then
            Console.WriteLine(" mPattern.CleanerRatioBackEndMix " & values(0))
            mPattern.CleanerRatioBackEndMix = values(0)
        ElseIf CDbl(Initial) = mCleanerRatioBackEndDistance Then
            mPattern.CleanerRatioBackEndDistance = values(0)
        ElseIf CDbl(Initial) = mSRFootageDM And mCheckRTravel = False Then
            mPattern.RTravel = CInt(values(0) / 10)
        ElseIf CDbl(Initial) >= mSFLeftDM And CDbl(Initial) <= mSFLeftDM + 28 Then
            ' Each start/stop pair reply creates the next forward screen, links it to the screen
            ' before it, and sets Start and 40 - stored value as Stop. The loads, speed and other
            ' replies that follow all write to this last added screen.
            mPattern.Forwards.Add()
            If mPattern.Forwards.Count > 1 Then mPattern.Forwards(mPattern.Forwards.Count - 1).PreviousLoadScreen = mPattern.Forwards(mPattern.Forwards.Count - 2)
            mPattern.Forwards(mPattern.Forwards.Count - 1).Start = values(0)
            mPattern.Forwards(mPattern.Forwards.Count - 1).Stop = (40 - values(1))
            mSFLeft += 2
        ElseIf CDbl(Initial) >= mSRLeftDM And CDbl(Initial) <= mSRLeftDM + 28 Then
            mPattern.Reverses.Add()
            If mPattern.Reverses.Count > 1 Then mPattern.Reverses(mPattern.Reverses.Count - 1).PreviousLoadScreen = mPattern.Reverses(mPattern.Reverses.Count - 2)
            mPattern.Reverses(mPattern.Reverses.Count - 1).Start = values(0)
            mPattern.Reverses(mPattern.Reverses.Count - 1).Stop = (40 - values(1))
            mSRLeft += 2
        ElseIf CDbl(Initial) >= mSFLoadsDM And CDbl(Initial) <= mSFLoadsDM + 14 Then
            mPattern.Forwards(mPattern.Forwards.Count - 1).Loads = values(0)
            ' A screen with no loads gets Start 2 and Stop 38, the same values that the filler
            ' words of 2 decode to.
            If mPattern.Forwards(mPattern.Forwards.Count - 1).Loads = 0 Then
                mPattern.Forwards(mPattern.Forwards.Count - 1).Start = 2
                mPattern.Forwards(mPattern.Forwards.Count - 1).Stop = 38
            End If
            mSFLoads += 1
        ElseIf CDbl(Initial) >= mSRLoadsDM And CDbl(Initial) <= mSRLoadsDM + 14 Then
            mPattern.Reverses(mPattern.Reverses.Count - 1).Loads = values(0)
            If mPattern.Reverses(mPattern.Reverses.Count - 1).Loads = 0 Then
                mPattern.Reverses(mPattern.Reverses.Count - 1).Start = 2
                mPattern.Reverses(mPattern.Reverses.Count - 1).Stop = 38
            End If
            mSRLoads += 1
        ElseIf CDbl(Initial) >= mSFSpeedDM And CDbl(Initial) <= mSFSpeedDM + 14 Then
            mPattern.Forwards(mPattern.Forwards.Count - 1).Speed = values(0)
            mSFSpeed += 1
        ElseIf CDbl(Initial) >= mSRSpeedDM And CDbl(Initial) <= mSRSpeedDM + 14 Then
            mPattern.Reverses(mPattern.Reverses.Count - 1).Speed = values(0)
            mSRSpeed += 1
        ElseIf CDbl(Initial) >= mSFFootageDM And CDbl(Initial) <= mSFFootageDM + 14 Then
            ' Footage returns from tenths to feet, so 375 becomes 37.5.
            mPattern.Forwards(mPattern.Forwards.Count - 1).EndFootage = CSng(values(0) / 10)
            mSFFootage += 1
        ElseIf CDbl(Initial) >= mSRFootageDM And CDbl(Initial) <= mSRFootageDM + 14 Then
            mPattern.Reverses(mPattern.Reverses.Count - 1).EndFootage = CSng(values(0) / 10)
            Console.WriteLine("Reverse " & mPattern.Reverses.Count - 1)
            mSRFootage += 1
        ElseIf CDbl(Initial) >= mFMicsPerLoadDM And CDbl(Initial) <= mFMicsPerLoadDM + 14 Then
            ' With mics per board off, the word read here is ignored and the screen takes FVPB,
            ' which the settings block has already set.
            If IsMicsPerBoardOn Then
                mPattern.Forwards(mPattern.Forwards.Count - 1).MicsPerLoad = values(0)
            Else
                mPattern.Forwards(mPattern.Forwards.Count - 1).MicsPerLoad = mPattern.FVPB
            End If
            Console.WriteLine("Forward " & mPattern.Forwards.Count - 1 & " Val " & values(0))
            mFMicsPerLoad += 1
        ElseIf CDbl(Initial) >= mRMicsPerLoadDM And CDbl(Initial) <= mRMicsPerLoadDM + 14 Then
            If IsMicsPerBoardOn Then
                mPattern.Reverses(mPattern.Reverses.Count - 1).MicsPerLoad = values(0)
            Else
                mPattern.Reverses(mPattern.Reverses.Count - 1).MicsPerLoad = mPattern.FVPB
            End If
            mRMicsPerLoad += 1
        ElseIf CDbl(Initial) >= mFBufferSpeedDM And CDbl(Initial) <= mFBufferSpeedDM + 14 Then
            'If PLC is normal run this code
            Select Case mModel
                Case 100, 101, 102, 200, 201, 202
                    Dim val As String = CStr(values(0))
                    ' For these models, any stored speed above 4 is shown as 3.
                    If CInt(val) > 4 Then
                        mPattern.Forwards(mPattern.Forwards.Count - 1).BufferSpeed = 3
                    Else
                        mPattern.Forwards(mPattern.Forwards.Count - 1).BufferSpeed = values(0)
                    End If
                Case Else
                    ' Unpacks the combined word: 103 is padded to "0103", which gives tank "01"
                    ' (1) and buffer speed "03" (3). The tank number also supplies the screen's
                    ' TankText.
                    Dim TestSting As String = TestStringVal(values(0))
                    Dim tank As String = TankOrBufferSpeed(MachineFunctions.TankOrBufferSpeedDM.Tank, TestSting)
                    Dim BuffSpeed As String = TankOrBufferSpeed(MachineFunctions.TankOrBufferSpeedDM.BufferSpeed, TestSting)

                    mPattern.Forwards(mPattern.Forwards.Count - 1).BufferSpeed = CInt(BuffSpeed)
                    mPattern.Forwards(mPattern.Forwards.Count - 1).Tank = CInt(tank)
                    mPattern.Forwards(mPattern.Forwards.Count - 1).TankText = MachineFunctions.GetTankText(CInt(tank))
            End Select

            mFBufferSpeed += 1
        ElseIf CDbl(Initial) >= mRBufferSpeedDM And CDbl(Initial) <= mRBufferSpeedDM + 14 Then


            'if  plc is normal run this code
            Dim val As String = CStr(values(0))
            Select Case mModel
                Case 100, 101, 102, 200, 201, 202
                    If CInt(val) > 4 Then
                        mPattern.Reverses(mPattern.Reverses.Count - 1).BufferSpeed = 3
                    Else
                        mPattern.Reverses(mPattern.Reverses.Count - 1).BufferSpeed = values(0)
                    End If
                Case Else

                    Dim TestSting As String = TestStringVal(values(0))
                    Dim tank As String = TankOrBufferSpeed(MachineFunctions.TankOrBufferSpeedDM.Tank, TestSting)
                    val = TankOrBufferSpeed(MachineFunctions.TankOrBufferSpeedDM.BufferSpeed, TestSting)

                    mPattern.Reverses(mPattern.Reverses.Count - 1).BufferSpeed = CInt(val)
                    mPattern.Reverses(mPattern.Reverses.Count - 1).Tank = CInt(tank)
                    mPattern.Reverses(mPattern.Reverses.Count - 1).TankText = MachineFunctions.GetTankText(CInt(tank))

            End Select

            mRBufferSpeed += 1

        End If
    End Sub
    ''' <summary>
    ''' Requests the next block after each reply has been decoded. The order is: settings, cleaner
    ''' words, the reverse footage base (for RTravel), then forward screens (pair, loads, speed,
    ''' footage, mics, buffer) until a footage equals Travel. After that come the reverse screens in
    ''' the same order until a footage equals 0. Any exception raises GotError and ends the chain.
    ''' </summary>
    Private Sub mPLCTC_AfterReadDone(ByVal type As PLCTC.MemoryType, ByVal Initial As String) Handles mPLCTC.AfterReadDone
        Try
            Initial = HexToInteger(Initial).ToString
            Dim d As Double = CDbl(Initial)
            If d = mPatternName Then
                mPLCTC.Read(PLCTC.MemoryType.DM, mInitialSettingsGrid.ToString, 20)

            ElseIf d = mInitialSettingsGrid Then
                mPLCTC.Read(PLCTC.MemoryType.DM, mMicsPerLoadOnOff, 1)
            ElseIf d = mMicsPerLoadOnOff Then
                mPLCTC.Read(PLCTC.MemoryType.DM, mCleanerVolPercent, 1)
            ElseIf d = mCleanerVolPercent Then
                mPLCTC.Read(PLCTC.MemoryType.DM, mCleanerRatioMainMix, 1)
            ElseIf d = mCleanerRatioMainMix Then
                mPLCTC.Read(PLCTC.MemoryType.DM, mCleanerRatioBackEndMix, 1)
            ElseIf d = mCleanerRatioBackEndMix Then
                mPLCTC.Read(PLCTC.MemoryType.DM, mCleanerRatioBackEndDistance, 1)
            ElseIf d = mCleanerRatioBackEndDistance Then
                ' The reverse footage cursor has not moved yet, so this reads the first reverse
                ' footage word, before any forward screen is read.
                mPLCTC.Read(PLCTC.MemoryType.DM, mSRFootage, 1)
            ElseIf d >= mSRFootageDM And d <= mSRFootageDM + 14 And mCheckRTravel = False Then
                mPLCTC.Read(PLCTC.MemoryType.DM, mSFLeft, 2)
                mCheckRTravel = True
            ElseIf d >= mSFLeftDM And d <= mSFLeftDM + 28 Then
                mPLCTC.Read(PLCTC.MemoryType.DM, mSFLoads, 1)
            ElseIf d >= mSFLoadsDM And d <= mSFLoadsDM + 14 Then
                Console.WriteLine("Read mSFSpeed")
                mPLCTC.Read(PLCTC.MemoryType.DM, mSFSpeed, 1)
            ElseIf d >= mSFSpeedDM And d <= mSFSpeedDM + 14 Then
                Console.WriteLine("Read mSFFootage")
                mPLCTC.Read(PLCTC.MemoryType.DM, mSFFootage, 1)
            ElseIf d >= mSFFootageDM And d <= mSFFootageDM + 14 Then
                Console.WriteLine("Read mFMicsPerLoad")
                mPLCTC.Read(PLCTC.MemoryType.DM, mFMicsPerLoad, 1)
            ElseIf d >= mFMicsPerLoadDM And d <= mFMicsPerLoadDM + 14 Then
                Console.WriteLine("Read mFBufferSpeed")
                mPLCTC.Read(PLCTC.MemoryType.DM, mFBufferSpeed, 1)
            ElseIf d >= mFBufferSpeedDM And d <= mFBufferSpeedDM + 14 Then
                ' A forward screen whose footage differs from Travel means another forward screen
                ' follows. Reaching Travel, as the unused fill of Travel * 10 also does, switches
                ' to the reverse screens.
                If mPattern.Forwards(mPattern.Forwards.Count - 1).EndFootage <> mPattern.Travel Then
                    Console.WriteLine("Read mSFLeft")
                    mPLCTC.Read(PLCTC.MemoryType.DM, mSFLeft, 2)
                Else

                    Console.WriteLine("Read mSRLeft")

                    mPLCTC.Read(PLCTC.MemoryType.DM, mSRLeft, 2)
                End If

            ElseIf d >= mSRLeftDM And d <= mSRLeftDM + 28 Then
                Console.WriteLine("Read mSRLoads")
                mPLCTC.Read(PLCTC.MemoryType.DM, mSRLoads, 1)
            ElseIf d >= mSRLoadsDM And d <= mSRLoadsDM + 14 Then
                Console.WriteLine("Read mSRSpeed")
                mPLCTC.Read(PLCTC.MemoryType.DM, mSRSpeed, 1)
            ElseIf d >= mSRSpeedDM And d <= mSRSpeedDM + 14 Then
                Console.WriteLine("Read mSRFootage")
                mPLCTC.Read(PLCTC.MemoryType.DM, mSRFootage, 1)
            ElseIf d >= mSRFootageDM And d <= mSRFootageDM + 14 Then
                Console.WriteLine("Read mRMicsPerLoad")
                mPLCTC.Read(PLCTC.MemoryType.DM, mRMicsPerLoad, 1)
            ElseIf d >= mRMicsPerLoadDM And d <= mRMicsPerLoadDM + 14 Then
                Console.WriteLine("Read mRBufferSpeed")

                mPLCTC.Read(PLCTC.MemoryType.DM, mRBufferSpeed, 1)
            ElseIf d >= mRBufferSpeedDM And d <= mRBufferSpeedDM + 14 Then
                Console.WriteLine("Read mSRLeft")
                ' A reverse footage of 0, the value written to unused reverse screens, ends the
                ' read. The labels and values are built and copied into the slot's column.
                If mPattern.Reverses(mPattern.Reverses.Count - 1).EndFootage = 0 Then

                    mPattern.Loading = False
                    ' Slot 30 fills the last column, so only then is the whole DataSet handed out;
                    ' other slots just report their number.
                    If mSlot = 30 Then


                        LoadItenNameArray(mPattern)
                        LoadPatternVals()

                        GetPatternAsDataset(mPattern, mSlot)
                        RaiseEvent GotPatternDataset(ds)
                    Else
                        LoadItenNameArray(mPattern)
                        LoadPatternVals()

                        GetPatternAsDataset(mPattern, mSlot)

                        RaiseEvent GotPattern(mSlot)
                    End If


                Else
                    mPLCTC.Read(PLCTC.MemoryType.DM, mSRLeft, 2)
                End If
            End If
        Catch ex As Exception
            RaiseEvent GotError(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' One value per row of the "Data" table, in the same index order as ItemName (386 entries).
    ''' </summary>
    Dim PatternVals(385) As String

    ''' <summary>
    ''' Slot 1 first adds all 386 rows with their labels, and every slot then fills its own "Slot"
    ''' column row by row. An exception shows a message box and returns Nothing.
    ''' </summary>
    Private Function GetPatternAsDataset(ByVal ThisPattern As PatternMicsPerLoad, ByVal Slot As Integer) As System.Data.DataSet
        mRow = 0

        Try

            If Slot = 1 Then
                For i As Integer = 0 To 385

                    Dim dr As DataRow = ds.Tables("Data").NewRow()
                    dr("ItemName") = ItemName(i)
                    ds.Tables("Data").Rows.Add(dr)

                Next
                For i As Integer = 0 To 385

                    ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString) = PatternVals(i)
                    mRow += 1

                Next
            Else
                For i As Integer = 0 To 385
                    ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString) = PatternVals(i)
                    mRow += 1
                Next

            End If

            Return ds
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Each index here must hold the value whose label sits at the same index in LoadItenNameArray,
    ''' since both fill the same row. Only the screens the pattern has are written; the rest are
    ''' cleared, so no screen of the slot before is kept.
    ''' </summary>
    Private Sub LoadPatternVals()
        Array.Clear(PatternVals, 0, PatternVals.Length)
        PatternVals(0) = mPattern.ID.ToString
        PatternVals(1) = mPattern.Pattern
        PatternVals(2) = mPattern.Notes
        PatternVals(3) = mPattern.CleanOilBoth.ToString
        PatternVals(4) = mPattern.SimultaneousSeparate.ToString
        PatternVals(5) = mPattern.StartBrush.ToString
        PatternVals(6) = mPattern.EndCleaning.ToString
        PatternVals(7) = mPattern.OilOnlyDust.ToString
        PatternVals(8) = mPattern.BuffMed.ToString
        PatternVals(9) = mPattern.BuffSlow.ToString
        PatternVals(10) = mPattern.FVPB.ToString
        PatternVals(11) = mPattern.RVPB.ToString
        PatternVals(12) = mPattern.Travel.ToString
        PatternVals(13) = mPattern.RTravel.ToString
        ' Each field has a 15-wide block, indexed by the block start plus the screen index.
        ' Forward screen 3 (I = 2) puts Start at 16, Stop at 31 and Loads at 46.
        For I As Integer = 0 To mPattern.Forwards.Count - 1
            PatternVals(14 + I) = mPattern.Forwards(I).Start.ToString
            PatternVals(29 + I) = mPattern.Forwards(I).Stop.ToString
            PatternVals(44 + I) = mPattern.Forwards(I).Loads.ToString
            PatternVals(59 + I) = mPattern.Forwards(I).Speed.ToString
            PatternVals(136 + I) = mPattern.Forwards(I).EndFootage.ToString
            PatternVals(151 + I) = mPattern.Forwards(I).StartText.ToString
            PatternVals(166 + I) = mPattern.Forwards(I).StopText.ToString
            PatternVals(256 + I) = mPattern.Forwards(I).MicsPerLoad.ToString
            PatternVals(286 + I) = mPattern.Forwards(I).BufferSpeed.ToString

        Next
        For I As Integer = 0 To mPattern.Reverses.Count - 1
            PatternVals(75 + I) = mPattern.Reverses(I).Start.ToString
            PatternVals(90 + I) = mPattern.Reverses(I).Stop.ToString
            PatternVals(105 + I) = mPattern.Reverses(I).Loads.ToString
            PatternVals(120 + I) = mPattern.Reverses(I).Speed.ToString
            PatternVals(211 + I) = mPattern.Reverses(I).EndFootage.ToString
            PatternVals(181 + I) = mPattern.Reverses(I).StartText.ToString
            PatternVals(196 + I) = mPattern.Reverses(I).StopText.ToString
            PatternVals(271 + I) = mPattern.Reverses(I).MicsPerLoad.ToString
            PatternVals(301 + I) = mPattern.Reverses(I).BufferSpeed.ToString
        Next
        ' Indices 227–237 are left blank in both the labels and the values.
        For i As Integer = 227 To 237
            PatternVals(i) = ""
        Next

        PatternVals(238) = mPattern.DistanceToEndOfLane.ToString
        PatternVals(239) = mPattern.NoOilNearFouline.ToString
        PatternVals(240) = mPattern.StartOil.ToString
        PatternVals(241) = mPattern.StartCleaner.ToString
        PatternVals(242) = mPattern.DropSqueegee.ToString
        PatternVals(243) = mPattern.DropDuster.ToString
        PatternVals(244) = mPattern.Open1.ToString
        PatternVals(245) = mPattern.LastCleanerSquirt.ToString
        PatternVals(246) = mPattern.LiftDuster.ToString
        PatternVals(247) = mPattern.StopDuster.ToString
        PatternVals(248) = mPattern.CleaningDistance.ToString
        PatternVals(249) = mPattern.BufferUpStopDelay.ToString
        PatternVals(250) = mPattern.AdvanceBufferDrop.ToString
        PatternVals(251) = mPattern.TankSelection.ToString
        PatternVals(252) = mPattern.BackEndStripSpeedAdjustment.ToString
        PatternVals(253) = mPattern.Open4.ToString
        PatternVals(254) = mPattern.Open5.ToString
        PatternVals(255) = mPattern.DropBrushInReverse.ToString
        PatternVals(316) = mPattern.MicsPerLoadOnOff.ToString
        PatternVals(317) = mPattern.CleanerVolPercent.ToString
        PatternVals(318) = mPattern.LDSTravel.ToString
        PatternVals(319) = mPattern.LDSAdvancedBufferDrop.ToString
        PatternVals(320) = mPattern.CleanerRatioMainMix.ToString
        PatternVals(321) = mPattern.CleanerRatioBackEndMix.ToString
        PatternVals(322) = mPattern.CleanerRatioBackEndDistance.ToString
        PatternVals(323) = mPattern.TankSelection.ToString
        PatternVals(324) = mTankA
        PatternVals(325) = mTankB
        For i As Integer = 0 To mPattern.Forwards.Count - 1
            PatternVals(326 + i) = mPattern.Forwards(i).Tank.ToString
            PatternVals(356 + i) = mPattern.Forwards(i).TankText
        Next
        For I As Integer = 0 To mPattern.Reverses.Count - 1
            PatternVals(341 + I) = mPattern.Reverses(I).Tank.ToString
            PatternVals(371 + I) = mPattern.Reverses(I).TankText
        Next
    End Sub


    Dim ItemName(385) As String
    ''' <summary>
    ''' Labels all 15 forward and reverse screens whatever the pattern holds, and the rows of unused
    ''' screens then show empty values. Indices 74, 135 and 226 get neither a label nor a value.
    ''' </summary>
    Private Sub LoadItenNameArray(ByVal Pattern As PatternMicsPerLoad)

        ItemName(0) = "ID"
        ItemName(1) = "PatternName"
        ItemName(2) = "Notes"
        ItemName(3) = "CleanOilBoth/Operating Mode"
        ItemName(4) = "SimultaneousSeparate"
        ItemName(5) = "StartBrush"
        ItemName(6) = "EndCleaning"
        ItemName(7) = "OilOnlyDust"
        ItemName(8) = "BuffMed"
        ItemName(9) = "BuffSlow"
        ItemName(10) = "FVPB"
        ItemName(11) = "RVPB"
        ItemName(12) = "Travel"

        ItemName(13) = "RTravel"

        For I As Integer = 0 To 14
            ItemName(14 + I) = "Forward(" & I + 1 & ").Start"
            ItemName(29 + I) = "Forward(" & I + 1 & " ).Stop"
            ItemName(44 + I) = "Forward(" & I + 1 & " ).Loads"
            ItemName(59 + I) = "Forward(" & I + 1 & " ).Speed"
            ItemName(136 + I) = "Forward(" & I + 1 & " ).EndFootage"
            ItemName(151 + I) = "Forward(" & I + 1 & " ).StartText"
            ItemName(166 + I) = "Forward(" & I + 1 & " ).StopText"
            ItemName(256 + I) = "Forward(" & I + 1 & " ).MicsPerLoad"
            ItemName(286 + I) = "Forward(" & I + 1 & " ).BufferSpeed"


        Next
        For I As Integer = 0 To 14
            ItemName(75 + I) = "Reverse(" & I + 1 & " ).Start"
            ItemName(90 + I) = "Reverse(" & I + 1 & " ).Stop"
            ItemName(105 + I) = "Reverse(" & I + 1 & " ).Loads"
            ItemName(120 + I) = "Reverse(" & I + 1 & " ).Speed"
            ItemName(211 + I) = "Reverse(" & I + 1 & " ).EndFootage"
            ItemName(181 + I) = "Reverse(" & I + 1 & " ).StartText"
            ItemName(196 + I) = "Reverse(" & I + 1 & " ).StopText"
            ItemName(271 + I) = "Reverse(" & I + 1 & " ).MicsPerLoad"
            ItemName(301 + I) = "Reverse(" & I + 1 & " ).BufferSpeed"
        Next

        For i As Integer = 227 To 237
            ItemName(i) = ""
        Next
        ItemName(238) = "DistanceToEndOfLane"
        ItemName(239) = "Distance From Foul Line When Brush Turns On In Inches"
        ItemName(240) = "Start Applying Oil"
        ItemName(241) = "Start Cleaner Pump"
        ItemName(242) = "Lower Squeegee As Machine Moves Onto Lane"
        ItemName(243) = "Unwind Duster Cloth As Machine Moves Onto Lane"
        ItemName(244) = "Open1"
        ItemName(245) = "Cleaner Last Squirt"
        ItemName(246) = "Lift Duster At End Of Lane In Inches"
        ItemName(247) = "Duster Stops Machine At End Of Lane"
        ItemName(248) = "LDS Stops Machine At End Of Lane In Inches"
        ItemName(249) = "BufferUpStopDelay"
        ItemName(250) = "Drop Brush In Reverse Location"
        ItemName(251) = "TankSelection"
        ItemName(252) = "Back End Strip Speed Adjustment"
        ItemName(253) = "Open4"
        ItemName(254) = "Open5"
        ItemName(255) = "DropBrushInReverse"
        ItemName(316) = "MicsPerLoadOnOff"
        ItemName(317) = "CleanerVolPercent"
        ItemName(318) = "LDSTravel"
        ItemName(319) = "LDSAdvancedBufferDrop"
        ItemName(320) = "CleanerRatioMainMix"
        ItemName(321) = "CleanerRatioBackEndMix"
        ItemName(322) = "CleanerRatioBackEndDistance"
        ItemName(323) = "TankSelection"
        ItemName(324) = "TankAConditioner"
        ItemName(325) = "TankBConditioner"
        For i As Integer = 0 To 14
            ItemName(326 + i) = "Forward(" & i + 1 & " ).Tank"
            ItemName(356 + i) = "Forward(" & i + 1 & " ).TankText"
        Next
        For I As Integer = 0 To 14
            ItemName(341 + I) = "Reverse(" & I + 1 & " ).Tank"
            ItemName(371 + I) = "Reverse(" & I + 1 & " ).TankText"
        Next
    End Sub
    ''' <summary>
    ''' Snaps a stored pump setting to a multiple of 5. 31 and 32 go down to 30, 33 and 34 go up to
    ''' 35, 47 becomes 45 and 48 becomes 50. Values ending in 0 or 5 are unchanged. Anything below
    ''' 30 returns 40, and 55 or above returns 55.
    ''' </summary>
    Private Function CorrectPumnpSetting(ByVal Pumpsetting As Integer) As Integer
        Dim myArray As Integer() = New Integer(5) {}
        Dim Counter As Integer = 0
        For i As Integer = 30 To 55 Step 5
            myArray(Counter) = i
            Counter += 1
        Next
        If Pumpsetting < 30 Then Return 40
        If Pumpsetting >= 55 Then Return 55

        ' Only the last decimal digit decides the step: digits 1 and 2 round down, 3 and 4 round
        ' up, 6 and 7 round down, and 8 and 9 round up.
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

    End Function
    ''' <summary>
    ''' Left-pads the decimal text with zeros to four characters: 3 becomes "0003" and 103 becomes
    ''' "0103". Texts of four or more characters are returned unchanged.
    ''' </summary>
    Private Function TestStringVal(ByVal Val As Integer) As String
        Dim TestSting As String = ""
        Dim temp As String = Val.ToString
        Select Case Len(temp)
            Case 0
                TestSting = "0000"
            Case 1
                TestSting = "000" & temp
            Case 2
                TestSting = "00" & temp
            Case 3
                TestSting = "0" & temp
            Case Else
                TestSting = temp
        End Select
        Return TestSting
    End Function
    ''' <summary>
    ''' Characters 0–1 are the tank and 2–3 the buffer speed: "1203" gives tank "12" and speed "03".
    ''' Any character after the fourth is ignored.
    ''' </summary>
    Private Function TankOrBufferSpeed(ByVal TankOrBuffer As MachineFunctions.TankOrBufferSpeedDM, ByVal DMVal As String) As String
        Dim ReturnVal As String = ""
        Select Case TankOrBuffer
            Case MachineFunctions.TankOrBufferSpeedDM.Tank
                ReturnVal = DMVal.Substring(0, 2)
            Case MachineFunctions.TankOrBufferSpeedDM.BufferSpeed
                ReturnVal = DMVal.Substring(2, 2)
        End Select
        Return ReturnVal
    End Function
    ''' <summary>
    ''' Direction of the current operation, set by ReadPattern and SendPattern.
    ''' </summary>
    Private Enum CurrentAction
        Reading
        Writing
        None
    End Enum
End Class
