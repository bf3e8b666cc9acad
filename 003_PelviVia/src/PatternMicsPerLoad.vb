' Holds one lane pattern: a set of machine settings plus two ordered lists of load lines, one for
' the forward pass and one for the reverse pass. SaveAsTC writes the pattern as a text file of 386
' lines with one value per line, and OpenPatternFromFile reads one back through
' PatternValsFromFileMicsPerLoad, replacing out-of-range settings with defaults. After opening,
' the class raises PatternSettings, then one PatternOpenLines per load line, then PatternOpened,
' so a screen can refill itself; Reload replays that sequence from memory. The mOpening flag is
' set while the lists are filled or replayed, and it mutes the FieldChanged and ItemRemoved events
' relayed from the two collections. The totals, ratio, area and graph helpers all walk the same
' two lists by footage and board.
Imports System.IO
Public Class PatternMicsPerLoad
    Private mMachine As MachineFunctions.Machine
    Private mModel As MachineFunctions.MachineAndModel
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses at the end of the class receive this collection's
    ''' events. Assigning a new collection to the field, as OpenPatternFromFile and the Forwards
    ''' setter do, moves those handlers to the new object automatically.
    ''' </summary>
    Private WithEvents mReverse As Jalmeria.PatternLoadScreensMicsPerLoad
    Private WithEvents mForward As Jalmeria.PatternLoadScreensMicsPerLoad
    ''' <summary>
    ''' Sets the defaults for a new, unsaved pattern. ID, FVPB, RVPB, Travel and RTravel start at
    ''' -1, so AllowForward stays False until real positive values are set.
    ''' </summary>
    Sub New()
        mId = -1
        mCreated = Now
        mUpdated = Now
        ' Some defaults go through properties and some go straight to fields. The result is the
        ' same, because the setters used here only store the value; only the Travel setter has a
        ' side effect, and mTravel is set directly.
        Pattern = ""
        mNotes = ""
        ' Replaces the field initializer of 0, because field initializers run before the
        ' constructor body.
        CleanOilBoth = 3
        mSimultaneousSeparate = 1
        StartCleaning = 0
        mEndCleaning = 720
        OilOnlyDust = 1
        mBuffMed = 56
        mBuffSlow = 57
        mLastSpray = 45
        mSprayOn = 4
        mSprayOff = 30
        FVPB = -1
        mRVPB = -1
        mTravel = -1
        mRTravel = -1
        mCRatio = ""
        mCSurface = ""
        mCMachine = ""
        mCConditioner = ""
        mCDistance = ""
        ' The collections are created last and receive this pattern along with their direction, so
        ' every default above is already in place when they are built.
        mForward = New Jalmeria.PatternLoadScreensMicsPerLoad(MachineFunctions.Direction.Forward, Me, Lang)
        mReverse = New Jalmeria.PatternLoadScreensMicsPerLoad(MachineFunctions.Direction.Reverse, Me, Lang)

    End Sub
    Private mId As Long
    Private mIsBase As Boolean
    Private mBase As String
    Private mPattern As String
    Private mNotes As String
    ''' <summary>
    ''' Overridden to 3 by the constructor; OpenPatternFromFile then replaces it with the file
    ''' value.
    ''' </summary>
    Private mCleanOilBoth As Integer = 0
    ''' <summary>
    ''' The initial values in this group stay in force for a new pattern. OpenPatternFromFile
    ''' overwrites every one of them from the file without range checks.
    ''' </summary>
    Private mDistanceToEndOfLane As Integer = 727
    Private mNoOilNearFouline As Integer = 20
    Private mStartOil As Integer = 135
    Private mStartCleaner As Integer = 200

    Private mDropSqueegee As Integer = 195
    Private mDropDuster As Integer = 190
    Private mLastCleanerSquirt As Integer = 50
    Private mLiftDuster As Integer = 0
    Private mStopDuster As Integer = 12
    Private mBufferUpStopDelay As Integer = 6
    Private mAdvanceBufferDrop As Integer = 11
    Private mTankSelection As Integer = 4
    ''' <summary>
    ''' Fields declared together without an initializer start at 0.
    ''' </summary>
    Private mOpen1, mCleaningDistance, mBackEndStripSpeedAdjustment As Integer
    Private mOpen4, mOpen5, mSimultaneousSeparate As Integer
    Private mStartCleaning, mStartBrush, mDropBrushInReverse As Integer
    Private mEndCleaning As Integer
    Private mOilOnlyDust As Integer
    Private mBuffMed, mBuffSlow, mSprayOff, mSprayOn, mLastSpray, mFVPB, mRVPB, mTravel, mRTravel As Integer
    Private mFilePath As String
    Private mLoading As Boolean
    Private mLaneMachine As MachineFunctions.MachineAndModel
    Private mFLastIndex, mRLastIndex As Integer
    Private mCRatio As String
    Private mCSurface As String
    Private mCMachine As String
    Private mCConditioner As String
    Private mCDistance As String
    ''' <summary>
    ''' True while the load lists are being rebuilt or replayed. The four collection handlers check
    ''' it and return early, so a screen does not receive per-field change events in the middle of a
    ''' load.
    ''' </summary>
    Private mOpening As Boolean
    ''' <summary>
    ''' Relayed from the forward collection's LoadError. Unlike FieldChanged, it is raised whatever
    ''' the state of mOpening.
    ''' </summary>
    Event LoadError(ByVal description As String, index As Integer, code As Integer)
    ''' <summary>
    ''' Same arguments as the collections' FieldChanged, with the direction added first so one
    ''' listener can serve both passes.
    ''' </summary>
    Event FieldChanged(ByVal direction As MachineFunctions.Direction, ByVal index As Integer, ByVal errors As String, ByVal lockStop As Boolean, ByVal lockLoads As Boolean, ByVal lockSpeeds As Boolean, ByVal lockFootage As Boolean, ByVal NextLine As Boolean)
    Event ItemRemoved(ByVal direction As MachineFunctions.Direction, ByVal index As Integer)
    ''' <summary>
    ''' Nothing here means DateTime.MinValue; the constructor then sets both timestamps to Now.
    ''' Neither one is saved or loaded, so an opened pattern carries the time the object was
    ''' created.
    ''' </summary>
    Private mCreated As DateTime = Nothing
    Private mUpdated As DateTime = Nothing
    Private mCustomerId As Long
    Private mIsDesign As Boolean
    Private mPoints(10) As Decimal
    ''' <summary>
    ''' Working values for the line currently being parsed in OpenPatternFromFile. They are
    ''' overwritten for each line, not kept per pattern.
    ''' </summary>
    Private mMicsPerLoad As Integer
    Private mBufferSpeed As Integer
    Private mTank As Integer
    Private mMicsPerLoadOnOff As Integer = 0
    Private mCleanerVolPercent As Integer = 1
    Private mLDSTravel As Integer
    Private mLDSAdvancedBufferDrop As Integer
    Private mCleanerRatioMainMix As Integer = 4
    Private mCleanerRatioBackEndMix As Integer = 4
    Private mCleanerRatioBackEndDistance As Integer = 59
    Private mTankAConditioner As String
    Private mTankBConditioner As String
    ''' <summary>
    ''' Raised first after an open or reload, before any PatternOpenLines event, so listeners can
    ''' fill the setting fields before the grid rows.
    ''' </summary>
    Event PatternSettings()
    ''' <summary>
    ''' Raised once per load line. The integer fields are passed into String parameters, so
    ''' listeners receive them as text.
    ''' </summary>
    Event PatternOpenLines(ByVal direction As MachineFunctions.Direction, ByVal index As Integer, ByVal startBoard As String, ByVal stopBoard As String, ByVal loads As String, ByVal speed As String, ByVal MicsPerLoad As String, ByVal BufferSpeed As String, ByVal Tank As String)
    Event PatternOpened()
    <Serializable()>
    Private Class Criteria
        Public Path As String
        Public Sub New()

        End Sub
        Public Sub New(ByVal path As String)
            Me.Path = path
        End Sub
    End Class
#Region "My Options"
    ''' <summary>
    ''' Every option in this region is plain storage with no range checks in the setters.
    ''' Out-of-range values are corrected only by OpenPatternFromFile, and only for EndCleaning, the
    ''' spray values and the buffer speeds.
    ''' </summary>
    Public Property CleanerRatioBackEndDistance As Integer
        Get
            Return mCleanerRatioBackEndDistance
        End Get
        Set(ByVal value As Integer)
            mCleanerRatioBackEndDistance = value
        End Set
    End Property
    Public Property CleanerRatioBackEndMix As Integer
        Get
            Return mCleanerRatioBackEndMix
        End Get
        Set(ByVal value As Integer)
            mCleanerRatioBackEndMix = value
        End Set
    End Property
    Public Property CleanerRatioMainMix As Integer
        Get
            Return mCleanerRatioMainMix
        End Get
        Set(ByVal value As Integer)
            mCleanerRatioMainMix = value
        End Set
    End Property
    ''' <summary>
    ''' OpenPatternFromFile keeps a file value only when it is below 2. For 2 or more it takes the
    ''' spray settings from the file and stores 1 here.
    ''' </summary>
    Public Property OilOnlyDust As Integer
        Get
            Return mOilOnlyDust
        End Get
        Set(ByVal value As Integer)
            mOilOnlyDust = value
        End Set
    End Property
    Public Property Open1 As Integer
        Set(ByVal value As Integer)
            mOpen1 = value
        End Set
        Get
            Return mOpen1
        End Get
    End Property
    Public Property CleaningDistance As Integer
        Set(ByVal value As Integer)
            mCleaningDistance = value
        End Set
        Get
            Return mCleaningDistance
        End Get
    End Property
    Public Property BackEndStripSpeedAdjustment As Integer
        Set(ByVal value As Integer)
            mBackEndStripSpeedAdjustment = value
        End Set
        Get
            Return mBackEndStripSpeedAdjustment
        End Get
    End Property
    Public Property Open4 As Integer
        Set(ByVal value As Integer)
            mOpen4 = value
        End Set
        Get
            Return mOpen4
        End Get
    End Property
    Public Property Open5 As Integer
        Set(ByVal value As Integer)
            mOpen5 = value
        End Set
        Get
            Return mOpen5
        End Get
    End Property
    Public Property DistanceToEndOfLane As Integer
        Set(ByVal value As Integer)
            mDistanceToEndOfLane = value
        End Set
        Get
            Return mDistanceToEndOfLane
        End Get
    End Property
    Public Property NoOilNearFouline As Integer
        Set(ByVal value As Integer)
            mNoOilNearFouline = value
        End Set
        Get
            Return mNoOilNearFouline
        End Get
    End Property
    Public Property StartOil As Integer
        Set(ByVal value As Integer)
            mStartOil = value
        End Set
        Get
            Return mStartOil
        End Get
    End Property
    Public Property StartCleaner As Integer
        Set(ByVal value As Integer)
            mStartCleaner = value
        End Set
        Get
            Return mStartCleaner
        End Get
    End Property
    Public Property DropSqueegee As Integer
        Set(ByVal value As Integer)
            mDropSqueegee = value
        End Set
        Get
            Return mDropSqueegee
        End Get
    End Property
    Public Property DropDuster As Integer
        Set(ByVal value As Integer)
            mDropDuster = value
        End Set
        Get
            Return mDropDuster
        End Get
    End Property
    Public Property LastCleanerSquirt As Integer
        Set(ByVal value As Integer)
            mLastCleanerSquirt = value
        End Set
        Get
            Return mLastCleanerSquirt
        End Get
    End Property
    Public Property LiftDuster As Integer
        Set(ByVal value As Integer)
            mLiftDuster = value
        End Set
        Get
            Return mLiftDuster
        End Get
    End Property
    Public Property StopDuster As Integer
        Set(ByVal value As Integer)
            mStopDuster = value
        End Set
        Get
            Return mStopDuster
        End Get
    End Property
    Public Property BufferUpStopDelay As Integer
        Set(ByVal value As Integer)
            mBufferUpStopDelay = value
        End Set
        Get
            Return mBufferUpStopDelay
        End Get
    End Property
    Public Property AdvanceBufferDrop As Integer
        Set(ByVal value As Integer)
            mAdvanceBufferDrop = value
        End Set
        Get
            Return mAdvanceBufferDrop
        End Get
    End Property
    Public Property TankSelection As Integer
        Set(ByVal value As Integer)
            mTankSelection = value
        End Set
        Get
            Return mTankSelection
        End Get
    End Property
    ''' <summary>
    ''' Default property, so pattern(i) reads and writes mPoints(i). Valid indexes are 0 to 10; any
    ''' other index throws IndexOutOfRangeException.
    ''' </summary>
    Default Public Property Points(ByVal index As Integer) As Decimal
        Get
            Return mPoints(index)
        End Get
        Set(ByVal value As Decimal)
            mPoints(index) = value
        End Set
    End Property
    Public Property CustomerId() As Long
        Get
            Return mCustomerId
        End Get
        Set(ByVal value As Long)
            mCustomerId = value
        End Set
    End Property
    Public Property CRatio() As String
        Get
            Return mCRatio
        End Get
        Set(ByVal value As String)
            mCRatio = value
        End Set
    End Property
    Public Property TankACondioner As String
        Get
            Return mTankAConditioner
        End Get
        Set(value As String)
            mTankAConditioner = value
        End Set
    End Property
    Public Property TankBCondioner As String
        Get
            Return mTankBConditioner
        End Get
        Set(value As String)
            mTankBConditioner = value
        End Set
    End Property
    Public ReadOnly Property Created() As DateTime
        Get
            Return mCreated
        End Get
    End Property
    Public ReadOnly Property Updated() As DateTime
        Get
            Return mUpdated
        End Get
    End Property
    Public Property CSurface() As String
        Get
            Return mCSurface
        End Get
        Set(ByVal value As String)
            mCSurface = value
        End Set
    End Property
    Public Property CMachine() As String
        Get
            Return mCMachine
        End Get
        Set(ByVal value As String)
            mCMachine = value
        End Set
    End Property
    Public Property CConditioner() As String
        Get
            Return mCConditioner
        End Get
        Set(ByVal value As String)
            mCConditioner = value
        End Set
    End Property
    Public Property CDistance() As String
        Get
            Return mCDistance
        End Get
        Set(ByVal value As String)
            mCDistance = value
        End Set
    End Property
    ''' <summary>
    ''' When True, SaveAsTC rebuilds the pattern name from CRatio, CSurface, CMachine, CConditioner
    ''' and CDistance, and Validate requires all five to be non-empty.
    ''' </summary>
    Public Property IsBase() As Boolean
        Get
            Return mIsBase
        End Get
        Set(ByVal value As Boolean)
            mIsBase = value
        End Set
    End Property
    Public Property LaneMachine() As MachineFunctions.MachineAndModel
        Get
            Return mLaneMachine
        End Get
        Set(ByVal value As MachineFunctions.MachineAndModel)
            mLaneMachine = value
        End Set
    End Property
    Public Property Loading() As Boolean
        Get
            Return mLoading
        End Get
        Set(ByVal value As Boolean)
            mLoading = value
        End Set
    End Property
    ''' <summary>
    ''' Stays -1 for a new pattern. It is saved as the first line of the file.
    ''' </summary>
    Public Property ID() As Long
        Get
            Return mId
        End Get
        Set(ByVal value As Long)
            mId = value
        End Set
    End Property
    Public Property Pattern() As String
        Get
            Return mPattern
        End Get
        Set(ByVal value As String)
            mPattern = value
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return mNotes
        End Get
        Set(ByVal value As String)
            mNotes = value
        End Set
    End Property
    Public Property CleanOilBoth() As Integer
        Get
            Return mCleanOilBoth
        End Get
        Set(ByVal value As Integer)
            mCleanOilBoth = value
        End Set
    End Property
    Public Property SimultaneousSeparate() As Integer
        Get
            Return mSimultaneousSeparate
        End Get
        Set(ByVal value As Integer)
            mSimultaneousSeparate = value
        End Set
    End Property
    Public Property StartBrush() As Integer
        Get
            Return mStartBrush
        End Get
        Set(ByVal value As Integer)
            mStartBrush = value
        End Set
    End Property
    Public Property DropBrushInReverse() As Integer
        Get
            Return mDropBrushInReverse
        End Get
        Set(ByVal value As Integer)
            mDropBrushInReverse = value
        End Set
    End Property
    Public Property StartCleaning() As Integer
        Get
            Return mStartCleaning
        End Get
        Set(ByVal value As Integer)
            mStartCleaning = value
        End Set
    End Property
    Public Property EndCleaning() As Integer
        Get
            Return mEndCleaning
        End Get
        Set(ByVal value As Integer)
            mEndCleaning = value
        End Set
    End Property
    Public Property BuffMed() As Integer
        Get
            Return mBuffMed
        End Get
        Set(ByVal value As Integer)
            mBuffMed = value
        End Set
    End Property
    Public Property BuffSlow() As Integer
        Get
            Return mBuffSlow
        End Get
        Set(ByVal value As Integer)
            mBuffSlow = value
        End Set
    End Property
    Public Property SprayOn() As Integer
        Get
            Return mSprayOn
        End Get
        Set(ByVal value As Integer)
            mSprayOn = value
        End Set
    End Property
    Public Property SprayOff() As Integer
        Get
            Return mSprayOff
        End Get
        Set(ByVal value As Integer)
            mSprayOff = value
        End Set
    End Property
    Public Property LastSpray() As Integer
        Get
            Return mLastSpray
        End Get
        Set(ByVal value As Integer)
            mLastSpray = value
        End Set
    End Property
    ''' <summary>
    ''' GetRatio multiplies this value by each line's loads, and AllowForward needs it above 0.
    ''' </summary>
    Public Property FVPB() As Integer
        Get
            Return mFVPB
        End Get
        Set(ByVal value As Integer)
            mFVPB = value
        End Set
    End Property
    Public Property RVPB() As Integer
        Get
            Return mRVPB
        End Get
        Set(ByVal value As Integer)
            mRVPB = value
        End Set
    End Property
    ''' <summary>
    ''' Unlike every other setter, this one has a side effect. Setting a shorter travel immediately
    ''' drops forward lines that run past it and trims the reverse list.
    ''' </summary>
    Public Property Travel() As Integer
        Get
            Return mTravel
        End Get
        Set(ByVal value As Integer)
            mTravel = value
            CheckForwardsAndReverse()
        End Set
    End Property
    Public Property RTravel() As Integer
        Get
            Return mRTravel
        End Get
        Set(ByVal value As Integer)
            mRTravel = value
        End Set
    End Property
    Public Property MicsPerLoadOnOff() As Integer
        Get
            Return mMicsPerLoadOnOff
        End Get
        Set(ByVal value As Integer)
            mMicsPerLoadOnOff = value
        End Set
    End Property
    Public Property CleanerVolPercent() As Integer
        Get
            Return mCleanerVolPercent
        End Get
        Set(ByVal value As Integer)
            mCleanerVolPercent = value
        End Set
    End Property
    Public Property LDSTravel() As Integer
        Get
            Return mLDSTravel
        End Get
        Set(ByVal value As Integer)
            mLDSTravel = value
        End Set
    End Property
    Public Property LDSAdvancedBufferDrop() As Integer
        Get
            Return mLDSAdvancedBufferDrop
        End Get
        Set(ByVal value As Integer)
            mLDSAdvancedBufferDrop = value
        End Set
    End Property
    ''' <summary>
    ''' Replacing the forward collection here moves the WithEvents handlers to the new object.
    ''' Reverses has no setter, so the reverse list can only be rebuilt by OpenPatternFromFile.
    ''' </summary>
    Public Property Forwards() As Jalmeria.PatternLoadScreensMicsPerLoad
        Get
            Return mForward
        End Get
        Set(ByVal value As Jalmeria.PatternLoadScreensMicsPerLoad)
            mForward = value
        End Set
    End Property
    Public ReadOnly Property Reverses() As Jalmeria.PatternLoadScreensMicsPerLoad
        Get
            Return mReverse
        End Get
    End Property
    ''' <summary>
    ''' Adds each line's TotalOilMicsPerBoard for one pass and divides by 1000. Any direction other
    ''' than Forward selects the reverse list. For example, lines of 1500 and 2500 give 4.0.
    ''' </summary>
    Public ReadOnly Property TotalOilMicsPerBoard(ByVal direction As MachineFunctions.Direction) As Single
        Get
            Dim loads As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then loads = mForward Else loads = mReverse
            Dim index As Integer
            Dim total As Single
            For index = 0 To (loads.Count - 1)
                total = total + loads(index).TotalOilMicsPerBoard
            Next
            total = total / 1000
            Return total
        End Get
    End Property
    ''' <summary>
    ''' Counts only lines whose TankText contains "A" but neither "B" nor "+". The match is
    ''' case-sensitive, so "A" counts while "A+B", "B" and "a" do not.
    ''' </summary>
    Public ReadOnly Property TotalOilMicsPerBoardA(ByVal direction As MachineFunctions.Direction) As Single
        Get
            Dim loads As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then loads = mForward Else loads = mReverse
            Dim index As Integer
            Dim total As Single
            For index = 0 To (loads.Count - 1)
                Dim tank As String = loads(index).TankText
                If tank.Contains("A") And tank.Contains("B") = False And tank.Contains("+") = False Then
                    total = total + loads(index).TotalOilMicsPerBoard
                End If
            Next
            total = total / 1000
            Return total
        End Get
    End Property
    ''' <summary>
    ''' Mirror of TotalOilMicsPerBoardA: only lines whose TankText contains "B" but neither "A" nor
    ''' "+" are counted.
    ''' </summary>
    Public ReadOnly Property TotalOilMicsPerBoardB(ByVal direction As MachineFunctions.Direction) As Single
        Get
            Dim loads As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then loads = mForward Else loads = mReverse
            Dim index As Integer
            Dim total As Single
            For index = 0 To (loads.Count - 1)
                Dim tank As String = loads(index).TankText
                If tank.Contains("B") And tank.Contains("A") = False And tank.Contains("+") = False Then
                    total = total + loads(index).TotalOilMicsPerBoard
                End If
            Next
            total = total / 1000
            Return total
        End Get
    End Property
    ''' <summary>
    ''' Selects lines by comparing the Tank value, not the tank text. Shared lines are therefore
    ''' counted only when their Tank equals the requested value.
    ''' </summary>
    Public ReadOnly Property TotalTankOilMicsPerBoardVolume(ByVal direction As MachineFunctions.Direction, ByVal tank As MachineFunctions.TankEnum) As Single
        Get
            Dim loads As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then loads = mForward Else loads = mReverse
            Dim total As Single = 0
            For index = 0 To (loads.Count - 1)
                If loads(index).Tank = tank Then
                    total = total + loads(index).TotalOilMicsPerBoard
                End If
            Next
            total = total / 1000
            Return total
        End Get
    End Property
    Public ReadOnly Property TotalTankOilVolume(ByVal direction As MachineFunctions.Direction, ByVal tank As MachineFunctions.TankEnum) As Single
        Get
            Dim loads As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then loads = mForward Else loads = mReverse
            Dim total As Single = 0
            total = total / 1000
            Return total
        End Get
    End Property
    ''' <summary>
    ''' A line whose Tank equals the requested tank counts in full. A line for another tank counts
    ''' at half its TotalOil when its text contains "+". For example, a matching line of 4000 plus
    ''' an "A+B" line of 2000 gives (4000 + 1000) / 1000 = 5.0.
    ''' </summary>
    Public ReadOnly Property TotalTankOilVolumeA(ByVal direction As MachineFunctions.Direction, ByVal tank As MachineFunctions.TankEnum) As Single
        Get
            Dim loads As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then loads = mForward Else loads = mReverse
            Dim total As Single = 0
            For index = 0 To (loads.Count - 1)
                Dim txt As String = loads(index).TankText
                If tank = loads(index).Tank Then
                    total = total + loads(index).TotalOil
                ElseIf txt.Contains("+") Then
                    total = total + (loads(index).TotalOil / 2)
                End If
            Next
            total = total / 1000
            Return total
        End Get
    End Property
    ''' <summary>
    ''' Computes exactly as TotalTankOilVolumeA; only the tank argument decides which tank is
    ''' measured.
    ''' </summary>
    Public ReadOnly Property TotalTankOilVolumeB(ByVal direction As MachineFunctions.Direction, ByVal tank As MachineFunctions.TankEnum) As Single
        Get
            Dim loads As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then loads = mForward Else loads = mReverse
            Dim total As Single = 0
            For index = 0 To (loads.Count - 1)
                Dim txt As String = loads(index).TankText
                If tank = loads(index).Tank Then
                    total = total + loads(index).TotalOil
                ElseIf txt.Contains("+") Then
                    total = total + (loads(index).TotalOil / 2)
                End If
            Next
            total = total / 1000
            Return total
        End Get
    End Property
    ''' <summary>
    ''' Same split rule as TotalTankOilVolumeA, applied to TotalOilMicsPerBoard: full value for the
    ''' requested tank, half for any other line whose text contains "+".
    ''' </summary>
    Public ReadOnly Property TotalTankOilMicsPerBoardVolumeA(ByVal direction As MachineFunctions.Direction, ByVal tank As MachineFunctions.TankEnum) As Single
        Get
            Dim loads As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then loads = mForward Else loads = mReverse
            Dim total As Single = 0
            For index = 0 To (loads.Count - 1)
                Dim txt As String = loads(index).TankText
                If tank = loads(index).Tank Then
                    total = total + loads(index).TotalOilMicsPerBoard
                ElseIf txt.Contains("+") Then
                    total = total + (loads(index).TotalOilMicsPerBoard / 2)
                End If
            Next
            total = total / 1000
            Return total
        End Get
    End Property
    Public ReadOnly Property TotalTankOilMicsPerBoardVolumeB(ByVal direction As MachineFunctions.Direction, ByVal tank As MachineFunctions.TankEnum) As Single
        Get
            Dim loads As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then loads = mForward Else loads = mReverse
            Dim total As Single = 0
            For index = 0 To (loads.Count - 1)
                Dim txt As String = loads(index).TankText
                If tank = loads(index).Tank Then
                    total = total + loads(index).TotalOilMicsPerBoard
                ElseIf txt.Contains("+") Then
                    total = total + (loads(index).TotalOilMicsPerBoard / 2)
                End If
            Next
            total = total / 1000
            Return total
        End Get
    End Property
    Public ReadOnly Property TotalTankOilVolumeMicsPerLoad(ByVal direction As MachineFunctions.Direction, ByVal tank As MachineFunctions.TankEnum) As Single
        Get
            Dim loads As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then loads = mForward Else loads = mReverse
            Dim total As Single = 0
            For index = 0 To (loads.Count - 1)
                Select Case loads(index).Tank
                    Case MachineFunctions.TankEnum.Lube, MachineFunctions.TankEnum.Pump
                        total = total + loads(index).TotalOil
                End Select
                If loads(index).Tank = tank Then
                    total = total + loads(index).TotalOil
                End If


            Next
            total = total / 1000
            Return total
        End Get
    End Property
    ''' <summary>
    ''' Sums TotalOil over every line of one pass, including lines with zero loads, and divides by
    ''' 1000.
    ''' </summary>
    Public ReadOnly Property TotalOil(ByVal direction As MachineFunctions.Direction) As Single
        Get
            Dim loads As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then loads = mForward Else loads = mReverse
            Dim index As Integer
            Dim total As Single
            For index = 0 To (loads.Count - 1)
                total = total + loads(index).TotalOil
            Next
            total = total / 1000
            Return total
        End Get
    End Property
    Public ReadOnly Property TotalOilNoTankPerLoad(ByVal direction As MachineFunctions.Direction) As Single
        Get
            Dim loads As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then loads = mForward Else loads = mReverse
            Dim index As Integer
            Dim total As Single
            For index = 0 To (loads.Count - 1)
                total = total + loads(index).TotalOilNoTankPerLoad
            Next
            total = total / 1000
            Return total
        End Get
    End Property
    ''' <summary>
    ''' Skips lines with zero loads. Lines for tank A alone and every line whose text contains "+"
    ''' count at their full TotalOil; shared lines are not halved here as they are in the Volume
    ''' variants.
    ''' </summary>
    Public ReadOnly Property TotalOilA(ByVal direction As MachineFunctions.Direction) As Single
        Get
            Dim loads As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then loads = mForward Else loads = mReverse
            Dim index As Integer
            Dim total As Single
            For index = 0 To (loads.Count - 1)
                If loads(index).Loads = 0 Then Continue For
                If loads(index).TankText.Contains("A") And loads(index).TankText.Contains("B") = False _
                    And loads(index).TankText.Contains("+") = False Then
                    total = total + loads(index).TotalOil
                ElseIf loads(index).TankText.Contains("+") Then
                    total = total + loads(index).TotalOil
                End If
                Console.WriteLine(index & "  " & loads(index).TotalOil & "  " & total)
            Next
            total = total / 1000
            Return total
        End Get
    End Property
    ''' <summary>
    ''' Same rule as TotalOilA with the letters swapped, so a "+" line counts in full toward both
    ''' the A total and the B total.
    ''' </summary>
    Public ReadOnly Property TotalOilB(ByVal direction As MachineFunctions.Direction) As Single
        Get
            Dim loads As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then loads = mForward Else loads = mReverse
            Dim index As Integer
            Dim total As Single
            For index = 0 To (loads.Count - 1)
                If loads(index).Loads = 0 Then Continue For
                If loads(index).TankText.Contains("B") And loads(index).TankText.Contains("A") = False And loads(index).TankText.Contains("+") = False Then
                    total = total + loads(index).TotalOil
                ElseIf loads(index).TankText.Contains("+") Then
                    total = total + loads(index).TotalOil
                End If
            Next
            total = total / 1000
            Return total
        End Get
    End Property
    ''' <summary>
    ''' Unlike the other totals, this sum is not divided by 1000.
    ''' </summary>
    Public ReadOnly Property TotalCrossed(ByVal direction As MachineFunctions.Direction) As Single
        Get
            Dim loads As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then loads = mForward Else loads = mReverse
            Dim index As Integer
            Dim total As Single
            For index = 0 To (loads.Count - 1)
                total = total + loads(index).Crossed
            Next
            Return total
        End Get
    End Property
    ''' <summary>
    ''' Both travel and FVPB must be positive, so the constructor's -1 defaults keep this False.
    ''' </summary>
    Public ReadOnly Property AllowForward() As Boolean
        Get
            Return ((mTravel > 0 And mFVPB > 0))
        End Get
    End Property

    Public ReadOnly Property Path() As String
        Get
            Return mFilePath
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Compares every line in both passes with the first forward line's MicsPerLoad and returns
    ''' True at the first difference. It needs at least one forward line, because index 0 is read
    ''' before either loop.
    ''' </summary>
    Public Function UseVariableMics() As Boolean
        Dim mics As Integer = mForward(0).MicsPerLoad
        For index = 0 To (mForward.Count - 1)
            If mics <> mForward(index).MicsPerLoad Then Return True
        Next
        For index = 0 To (mReverse.Count - 1)
            If mics <> mReverse(index).MicsPerLoad Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Same scan as UseVariableMics, applied to BufferSpeed; the first forward line is the
    ''' reference.
    ''' </summary>
    Public Function UseVariableBuff() As Boolean
        Dim buff As Integer = mForward(0).BufferSpeed
        For index = 0 To (mForward.Count - 1)
            If buff <> mForward(index).BufferSpeed Then Return True
        Next
        For index = 0 To (mReverse.Count - 1)
            If buff <> mReverse(index).BufferSpeed Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Same scan again for the Tank value; True as soon as any line in either pass uses a different
    ''' tank from the first forward line.
    ''' </summary>
    Public Function UseMultiTank() As Boolean
        Dim tank As Integer = mForward(0).Tank
        For index = 0 To (mForward.Count - 1)
            If tank <> mForward(index).Tank Then Return True
        Next
        For index = 0 To (mReverse.Count - 1)
            If tank <> mReverse(index).Tank Then Return True
        Next
        Return False
    End Function
    Public Function UseReverseDropBrush() As Boolean
        Return (mTravel <> AdvanceBufferDrop)
    End Function
    ''' <summary>
    ''' Brings both lists back within the current mTravel. Forward lines are removed from the end
    ''' until one is found that both starts and ends within travel; for example, with travel 40 and
    ''' lines ending at 20, 35, 45 and 50, the lines at 50 and 45 go and the line at 35 stops the
    ''' scan. The reverse pass then drops the first line that starts at footage 0 and every line
    ''' after it. Finally, it drops a last reverse line that ends at 0 while still carrying loads.
    ''' </summary>
    Public Sub CheckForwardsAndReverse()
        If Not IsNothing(mForward) Then
            'remove item if starts beyond end of table
            Dim index As Integer
            ' Walking backward means indexes not yet visited stay valid after each RemoveAt, and
            ' only a trailing run of lines is removed.
            For index = (mForward.Count - 1) To 0 Step -1
                If mForward(index).EndFootage > Me.mTravel Or mForward(index).StartFootage > mTravel Then
                    mForward.RemoveAt(index)
                Else
                    Exit For
                End If
            Next
            ' This block sits inside the forward check, so the reverse list is trimmed only when
            ' the forward collection exists.
            If Not IsNothing(mReverse) Then
                Dim StartIndex As Integer = -1
                For index = 0 To (mReverse.Count - 1)
                    If mReverse(index).StartFootage = 0 Then
                        StartIndex = index
                        Exit For
                    End If
                Next
                If StartIndex <> -1 Then
                    ' Removing from the highest index down to StartIndex keeps every remaining
                    ' index valid during the loop.
                    For index = (mReverse.Count - 1) To StartIndex Step -1
                        mReverse.RemoveAt(index)
                    Next
                End If
                If mReverse.Count > 0 Then
                    If mReverse(mReverse.Count - 1).EndFootage = 0 And mReverse(mReverse.Count - 1).Loads <> 0 Then
                        mReverse.RemoveAt(mReverse.Count - 1)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes a fixed layout of 386 lines, indexes 0 to 385, to path, replacing any existing file.
    ''' Every slot starts blank, so slots for missing load lines are written as empty lines, which
    ''' the reader treats as the end of a list. Each per-line block is 15 slots wide, so each pass
    ''' must hold at most 15 lines; this is also the count that OpenPatternFromFile reads back.
    ''' </summary>
    Public Sub SaveAsTC(ByVal path As String)
        Dim line(385) As String
        Dim index As Integer
        Try

            For index = 0 To 385
                line(index) = ""
            Next
            ' For a base pattern, the name comes from concatenating the five description fields,
            ' overwriting whatever name was set.
            If mIsBase = True Then mPattern = mCRatio & mCSurface & mCMachine & mCConditioner & mCDistance


            line(0) = mId.ToString
            line(1) = mPattern
            line(2) = mNotes
            line(3) = mCleanOilBoth.ToString
            line(4) = mSimultaneousSeparate.ToString
            line(5) = mStartBrush.ToString
            line(6) = mEndCleaning.ToString
            line(7) = mOilOnlyDust.ToString
            line(8) = mBuffMed.ToString
            line(9) = mBuffSlow.ToString
            line(10) = mFVPB.ToString
            line(11) = mRVPB.ToString
            line(12) = mTravel.ToString
            line(13) = mRTravel.ToString
            Dim writer As StreamWriter
            ' Forward blocks: start board at 14, stop board at 29, loads at 44, speed at 59, end
            ' footage at 136, start text at 151, stop text at 166, mics per load at 256 and buffer
            ' speed at 286.
            For index = 0 To (mForward.Count - 1)
                line(14 + index) = mForward(index).Start.ToString
                line(29 + index) = mForward(index).Stop.ToString
                line(44 + index) = mForward(index).Loads.ToString
                line(59 + index) = mForward(index).Speed.ToString
                line(136 + index) = mForward(index).EndFootage.ToString
                line(151 + index) = mForward(index).StartText.ToString
                line(166 + index) = mForward(index).StopText.ToString
                line((256 + index)) = mForward(index).MicsPerLoad.ToString
                line((286 + index)) = mForward(index).BufferSpeed.ToString
            Next
            ' Reverse blocks: start board at 75, stop board at 90, loads at 105, speed at 120,
            ' start text at 181, stop text at 196, end footage at 211, mics per load at 271 and
            ' buffer speed at 301.
            For index = 0 To (mReverse.Count - 1)
                line(75 + index) = mReverse(index).Start.ToString
                line(90 + index) = mReverse(index).Stop.ToString
                line(105 + index) = mReverse(index).Loads.ToString
                line(120 + index) = mReverse(index).Speed.ToString
                line(211 + index) = mReverse(index).EndFootage.ToString
                ' The first reverse line's end footage replaces the RTravel value written at slot
                ' 13 above.
                If index = 0 Then line(13) = mReverse(index).EndFootage.ToString
                line(181 + index) = mReverse(index).StartText.ToString
                line(196 + index) = mReverse(index).StopText.ToString
                line((271 + index)) = mReverse(index).MicsPerLoad.ToString
                line((301 + index)) = mReverse(index).BufferSpeed.ToString
            Next
            For index = 227 To 237
                ' Assigns a Decimal to a String slot through implicit conversion, which formats
                ' the number with the current culture.
                line(index) = mPoints(index - 227)
            Next

            line(238) = mDistanceToEndOfLane.ToString
            line(239) = mNoOilNearFouline.ToString
            line(240) = mStartOil.ToString
            line(241) = mStartCleaner.ToString
            line(242) = mDropSqueegee.ToString
            line(243) = mDropDuster.ToString
            line(244) = mOpen1.ToString
            line(245) = mLastCleanerSquirt.ToString
            line(246) = mLiftDuster.ToString
            line(247) = mStopDuster.ToString
            line(248) = mCleaningDistance.ToString
            line(249) = mBufferUpStopDelay.ToString
            line(250) = mAdvanceBufferDrop.ToString
            line(251) = mTankSelection.ToString
            line(252) = mBackEndStripSpeedAdjustment.ToString
            line(253) = mOpen4.ToString
            line(254) = mOpen5.ToString
            line(255) = mDropBrushInReverse.ToString
            ' Slots 256 to 315 belong to the per-line mics and buffer blocks, so the remaining
            ' options continue at 316.
            line(316) = mMicsPerLoadOnOff.ToString
            line(317) = mCleanerVolPercent.ToString
            line(318) = mLDSTravel.ToString
            line(319) = mLDSAdvancedBufferDrop.ToString
            line(320) = mCleanerRatioMainMix.ToString
            line(321) = mCleanerRatioBackEndMix.ToString
            line(322) = mCleanerRatioBackEndDistance.ToString
            line(323) = mTankSelection.ToString
            line(324) = mTankAConditioner
            line(325) = mTankBConditioner
            ' Tank numbers and tank texts get their own blocks: forward at 326 and 356, reverse at
            ' 341 and 371.
            For index = 0 To (mForward.Count - 1)
                line(326 + index) = mForward(index).Tank.ToString
                line(356 + index) = mForward(index).TankText
            Next
            For index = 0 To (mReverse.Count - 1)
                line(341 + index) = mReverse(index).Tank.ToString
                line(371 + index) = mReverse(index).TankText
            Next
            ' The path is recorded before the file is opened, so Path reports the new location
            ' even if the write then fails.
            mFilePath = path
            ' Passing False to StreamWriter truncates any existing file. The inner Finally closes
            ' the writer even when a WriteLine throws.
            writer = New StreamWriter(mFilePath, False)
            Try
                For index = 0 To 385
                    writer.WriteLine((line(index)))
                Next
            Finally
                writer.Close()
            End Try
        Catch ex As Exception
            ' Shows the error to the user and then rethrows, so the caller still sees the failure.
            MsgBox("Save As" & ex.Message.ToString)
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the whole pattern from a file. It reads scalar settings with defaults and range
    ''' checks, adds up to 15 lines per pass until a blank speed is found, then announces the result
    ''' through events. The file reader is built before the Try, so a failure while reading it
    ''' propagates without the message box and leaves the pattern untouched.
    ''' </summary>
    Public Sub OpenPatternFromFile(ByVal path As String)
        IsComma()
        Dim file As New PatternValsFromFileMicsPerLoad(path)
        Dim index As Integer
        Dim startBoard, stopBoard, loads, speed As Integer
        Dim tank As Integer
        mOpening = True
        ' Fresh collections are created before the Try. If parsing fails partway, the pattern
        ' keeps these partly filled lists and whichever settings were already assigned.
        mForward = New Jalmeria.PatternLoadScreensMicsPerLoad(MachineFunctions.Direction.Forward, Me, Lang)
        mReverse = New Jalmeria.PatternLoadScreensMicsPerLoad(MachineFunctions.Direction.Reverse, Me, Lang)
        Try
            mId = file.ID
            mPattern = file.Pattern
            mNotes = file.Notes
            mCleanOilBoth = file.CleanOilBoth
            mSimultaneousSeparate = file.SimultaneousSeparate
            mStartBrush = file.StartBrush
            ' EndCleaning must lie between 118 and 750 inclusive; anything else becomes 720. For
            ' example, 800 becomes 720 and 500 is kept.
            If file.EndCleaning < 118 Or file.EndCleaning > 750 Then
                mEndCleaning = 720
            Else
                mEndCleaning = file.EndCleaning
            End If
            ' A value below 2 keeps the file's buffer speeds, with floors applied, and resets the
            ' three spray settings to 45, 4 and 30. Any other value takes the spray settings from
            ' the file and forces OilOnlyDust to 1 and the buffer speeds to 56 and 57.
            If file.OilOnlyDust < 2 Then
                mOilOnlyDust = file.OilOnlyDust
                mBuffMed = file.BuffMed
                mBuffSlow = file.BuffSlow
                If mBuffMed < 1 Then mBuffMed = 56 'default
                If mBuffSlow < 2 Then mBuffSlow = 57 'default
                mLastSpray = 45
                mSprayOn = 4
                mSprayOff = 30
            Else
                mLastSpray = file.LastSpray
                mSprayOn = file.SprayOn
                mSprayOff = file.SprayOff
                mOilOnlyDust = 1
                mBuffMed = 56
                mBuffSlow = 57
            End If
            ' These checks run on both branches. The fixed 45, 4 and 30 above already pass them,
            ' so in practice they only correct spray values taken from the file. Note that the
            ' fallbacks for SprayOn and SprayOff, 7 and 25, differ from the constructor defaults.
            If mLastSpray < 20 Or mLastSpray > 57 Then mLastSpray = 45
            If mSprayOn < 3 Or mSprayOn > 15 Then mSprayOn = 7
            If mSprayOff < 20 Or mSprayOff > 45 Then mSprayOff = 25
            mFVPB = file.FVPB
            mRVPB = file.RVPB
            mTravel = file.Travel
            mRTravel = file.RTravel
            ' Reads at most 15 forward lines and stops at the first blank speed. A blank start
            ' board becomes 2, a blank stop board 38 and blank loads 0.
            For index = 0 To 14
                If file.ForwardSpeed(index) = "" Then Exit For
                'error check for ODL
                If file.ForwardStartBoard(index) = "" Then
                    startBoard = 2
                Else
                    startBoard = CInt(file.ForwardStartBoard(index))
                End If
                If file.ForwardStopBoard(index) = "" Then
                    stopBoard = 38
                Else
                    stopBoard = CInt(file.ForwardStopBoard(index))
                End If
                If file.ForwardLoads(index) = "" Then
                    loads = 0
                Else
                    ' Assigns the loads text to an Integer by implicit conversion; text that is
                    ' not a number throws and lands in the Catch below.
                    loads = file.ForwardLoads(index)
                End If
                ' Only the exact text "0" falls back to the DefaultMicroLiters setting.
                If file.ForwardMicsPerLoad(index) = "0" Then
                    mMicsPerLoad = CInt(My.Settings.DefaultMicroLiters)
                Else
                    mMicsPerLoad = CInt(file.ForwardMicsPerLoad(index))
                End If
                ' A buffer speed of "0" or blank becomes 3.
                If file.ForwardBufferSpeed(index) = "0" Or file.ForwardBufferSpeed(index) = "" Then
                    mBufferSpeed = 3
                Else
                    mBufferSpeed = CInt(file.ForwardBufferSpeed(index))
                End If
                If file.ForwardTank(index) = "" Then
                    tank = 0
                Else
                    tank = CInt(file.ForwardTank(index))
                End If
                speed = CInt(file.ForwardSpeed(index))
                ' Rounds to one decimal, then rounds any value with a fractional part to a whole
                ' number, so stored end footages are whole. Decimal rounding here is to even:
                ' "12.34" gives 12, "12.5" gives 12 and "13.5" gives 14.
                Dim endFootage As Single = Math.Round(CDec(file.ForwardEndfootage(index)), 1)
                If (CDec(file.ForwardEndfootage(index)) - Decimal.Truncate(CDec(file.ForwardEndfootage(index)))) > 0 Then
                    endFootage = Math.Round(CDec(file.ForwardEndfootage(index)), 0)
                End If
                mForward.Add(startBoard, stopBoard, loads, speed, endFootage, mMicsPerLoad, mBufferSpeed, tank, GetTankText(tank))
            Next
            ' Reverse lines are read with the same rules as forward lines, in the same order.
            For index = 0 To 14
                If file.ReverseSpeed(index) = "" Then Exit For
                'error check for ODL
                If file.ReverseStartBoard(index) = "" Then
                    startBoard = 2
                Else
                    startBoard = CInt(file.ReverseStartBoard(index))
                End If
                If file.ReverseStopBoard(index) = "" Then
                    stopBoard = 38
                Else
                    stopBoard = CInt(file.ReverseStopBoard(index))
                End If
                If file.ReverseLoads(index) = "" Then
                    loads = 0
                Else
                    loads = file.ReverseLoads(index)
                End If
                If file.ReverseMicsPerLoad(index) = "0" Then
                    mMicsPerLoad = CInt(My.Settings.DefaultMicroLiters)
                Else
                    mMicsPerLoad = CInt(file.ReverseMicsPerLoad(index))
                End If
                If file.ReverseBufferSpeed(index) = "0" Or file.ReverseBufferSpeed(index) = "" Then
                    mBufferSpeed = 3
                Else
                    mBufferSpeed = CInt(file.ReverseBufferSpeed(index))
                    ' Reverse lines also replace any buffer speed above 4 with 3; forward lines
                    ' have no such cap.
                    If (mBufferSpeed > 4) Then mBufferSpeed = 3
                End If
                If file.ReverseTank(index) = "" Then
                    tank = 0
                Else
                    tank = CInt(file.ReverseTank(index))
                End If
                speed = CInt(file.ReverseSpeed(index))
                Dim endFootage As Single = Math.Round(CDec(file.ReverseEndfootage(index)), 1)
                If (CDec(file.ReverseEndfootage(index)) - Decimal.Truncate(CDec(file.ReverseEndfootage(index)))) > 0 Then
                    endFootage = Math.Round(CDec(file.ReverseEndfootage(index)), 0)
                End If
                mReverse.Add(startBoard, stopBoard, loads, speed, endFootage, mMicsPerLoad, mBufferSpeed, tank, GetTankText(tank))
            Next
            ' Copies all eleven points, matching the bounds of mPoints.
            For index = 0 To 10
                mPoints(index) = file.Points(index)
            Next
            mDistanceToEndOfLane = file.DistanceToEndOfLane
            mNoOilNearFouline = file.NoOilNearFouline
            mStartOil = file.StartOil
            mStartCleaner = file.StartCleaner
            mDropSqueegee = file.DropSqueegee
            mDropDuster = file.DropDuster
            mOpen1 = file.Open1
            mLastCleanerSquirt = file.LastCleanerSquirt
            mLiftDuster = file.LiftDuster
            mStopDuster = file.StopDuster
            mCleaningDistance = file.CleaningDistance
            mBufferUpStopDelay = file.BufferUpStopDelay
            mAdvanceBufferDrop = file.AdvanceBufferDrop
            mTankSelection = file.TankSelection
            mBackEndStripSpeedAdjustment = file.BackEndStripSpeedAdjustment
            mOpen4 = file.Open4
            mOpen5 = file.Open5
            mDropBrushInReverse = file.DropBrushInReverse
            mMicsPerLoadOnOff = file.MicsPerLoadOnOff
            mCleanerVolPercent = file.CleanerVolPercent
            mLDSTravel = file.LDSTravel
            mLDSAdvancedBufferDrop = file.LDSAdvancedBufferDrop
            mCleanerRatioMainMix = file.CleanerRatioMainMix
            mCleanerRatioBackEndMix = file.CleanerRatioBackEndMix
            mCleanerRatioBackEndDistance = file.CleanerRatioBackEndDistance
            mTankSelection = file.TankSelection
            mTankAConditioner = file.TankAConditioner
            mTankBConditioner = file.TankBConditioner

        Catch ex As Exception
            MsgBox("Open Pattern From File " & ex.Message)
            mOpening = False
            Throw New Exception("Error Loading Pattern")
        End Try
        ' The path is recorded only after a successful parse, and mOpening is cleared before the
        ' events so that listeners' edits while refilling are relayed normally.
        mFilePath = path
        mOpening = False
        RaiseEvent PatternSettings()
        For index = 0 To (mForward.Count - 1)
            RaiseEvent PatternOpenLines(MachineFunctions.Direction.Forward, index, mForward(index).StartText, mForward(index).StopText, mForward(index).Loads, mForward(index).Speed, mForward(index).MicsPerLoad, mForward(index).BufferSpeed, mForward(index).Tank)
        Next
        For index = 0 To (mReverse.Count - 1)
            RaiseEvent PatternOpenLines(MachineFunctions.Direction.Reverse, index, mReverse(index).StartText, mReverse(index).StopText, mReverse(index).Loads, mReverse(index).Speed, mReverse(index).MicsPerLoad, mReverse(index).BufferSpeed, mReverse(index).Tank)
        Next
        RaiseEvent PatternOpened()
    End Sub
    ''' <summary>
    ''' Replays the open events from the current lists without reading a file. Unlike
    ''' OpenPatternFromFile, mOpening stays True through the line events, so changes made by
    ''' listeners while refilling are not relayed back; it is cleared just before PatternOpened.
    ''' </summary>
    Public Sub Reload()
        Dim index As Integer

        mOpening = True

        RaiseEvent PatternSettings()
        For index = 0 To (mForward.Count - 1)
            RaiseEvent PatternOpenLines(MachineFunctions.Direction.Forward, index, mForward(index).StartText, mForward(index).StopText, mForward(index).Loads, mForward(index).Speed, mForward(index).MicsPerLoad, mForward(index).BufferSpeed, mForward(index).Tank)
        Next
        For index = 0 To (mReverse.Count - 1)
            RaiseEvent PatternOpenLines(MachineFunctions.Direction.Reverse, index, mReverse(index).StartText, mReverse(index).StopText, mReverse(index).Loads, mReverse(index).Speed, mReverse(index).MicsPerLoad, mReverse(index).BufferSpeed, mReverse(index).Tank)
        Next
        mOpening = False
        RaiseEvent PatternOpened()
    End Sub
    ''' <summary>
    ''' Adds up, for each board, FVPB times loads from every line with loads that covers it in
    ''' either pass. It then divides the board 20 total by the board 2 total and by the board 38
    ''' total, keeps the larger quotient and rounds it to two decimals. For example, totals of 600
    ''' at board 20, 200 at board 2 and 300 at board 38 give 3.00 and 2.00, so the result is 3. Line
    ''' start and stop boards must lie within 0 to 39, the bounds of the arrays.
    ''' </summary>
    Public Function GetRatio() As Single
        Dim tapeTravelFVPB(39), tapeTravelRVPB(39), boards(39) As Single, boardRev(39) As String
        Dim ratio As Single
        For index = 1 To 39
            boards(index) = index
        Next
        For Each line As Jalmeria.LoadScreenMicsPerLoad In (Forwards)
            If line.Loads = 0 Then Continue For

            For board = line.Start To line.Stop
                tapeTravelFVPB(board) += (mFVPB * line.Loads)
            Next
        Next
        For Each line As Jalmeria.LoadScreenMicsPerLoad In (Reverses)
            If line.Loads = 0 Then Continue For
            For board = line.Start To line.Stop
                tapeTravelRVPB(board) += (mFVPB * line.Loads)
            Next
        Next
        Dim total = tapeTravelFVPB(20) + tapeTravelRVPB(20)
        ratio = CSng(FormatNumber((total / (tapeTravelFVPB(2) + tapeTravelRVPB(2))), 2))
        If CDbl(FormatNumber((total / (tapeTravelFVPB(38) + tapeTravelRVPB(38))), 2)) > ratio Then
            ratio = CSng(FormatNumber((total / (tapeTravelFVPB(38) + tapeTravelRVPB(38))), 2))
        End If


        Return ratio
    End Function
    ''' <summary>
    ''' Returns a two-row array with one column for each forward line with loads whose board range
    ''' includes board. Row 0 holds the line's end footage and row 1 the absolute length of its
    ''' travel. When no line matches, the result is a single column of zeros, not an empty array.
    ''' </summary>
    Public Function GetForwardArea(ByVal board As Integer) As Single(,)
        Dim area(1, 0) As Single
        Dim indexArea As Integer
        For index = 0 To (mForward.Count - 1)
            If Forwards(index).Loads = 0 Then Continue For
            If board >= Forwards(index).Start And board <= Forwards(index).Stop Then
                ReDim Preserve area(1, indexArea)
                area(0, indexArea) = Forwards(index).EndFootage
                'equal MicsPerLoad percentage if less
                area(1, indexArea) = Math.Abs(Forwards(index).FeetTravel)

                indexArea += 1
            End If
        Next
        Return area
    End Function
    ''' <summary>
    ''' Same shape as GetForwardArea, but row 0 holds the reverse line's start footage.
    ''' </summary>
    Public Function GetReverseArea(ByVal board As Integer) As Single(,)
        Dim area(1, 0) As Single
        Dim indexArea As Integer
        For index = 0 To (mReverse.Count - 1)
            If Reverses(index).Loads = 0 Then Continue For
            If board >= Reverses(index).Start And board <= Reverses(index).Stop Then
                ReDim Preserve area(1, indexArea)
                area(0, indexArea) = Reverses(index).StartFootage
                'equal MicsPerLoad percentage if less
                area(1, indexArea) = Math.Abs(Reverses(index).FeetTravel)

                indexArea += 1
            End If
        Next
        Return area
    End Function
    ''' <summary>
    ''' Treats each column as a span running down from its top footage by its length, and records
    ''' where a forward span and a reverse span overlap, once for every overlapping pair. Each
    ''' result column holds the lower of the two tops and the distance down to the higher of the two
    ''' bottoms. For example, forward 40 down to 20 and reverse 30 down to 5 give top 30 and length
    ''' 10. Spans that only touch produce a column of length 0.
    ''' </summary>
    Public Function GetCombinedArea(ByVal board As Integer) As Single(,)
        Dim f As Single(,) = GetForwardArea(board)
        Dim fOne, fTwo As Single
        Dim r As Single(,) = GetReverseArea(board)
        Dim rOne, rTwo As Single
        Dim t(1, 0) As Single
        Dim indexF, indexR, indexT As Integer
        For indexF = 0 To f.GetUpperBound(1)
            fOne = f(0, indexF)
            fTwo = f(0, indexF) - f(1, indexF)
            For indexR = 0 To r.GetUpperBound(1)
                rOne = r(0, indexR)
                rTwo = r(0, indexR) - r(1, indexR)
                'if f one and two is less than r one and two, or if r 1 and two is greater than f one and two
                If (fOne > rOne And fTwo > rOne) Or (rOne > fOne And rTwo > fOne) Then

                Else
                    'something is overlapping somewhere
                    If fOne >= rOne Then
                        ReDim Preserve t(1, indexT)
                        t(0, indexT) = rOne
                        If fTwo <= rTwo Then
                            t(1, indexT) = rOne - rTwo
                        Else
                            t(1, indexT) = rOne - fTwo
                        End If
                        indexT += 1
                    Else
                        ReDim Preserve t(1, indexT)
                        t(0, indexT) = fOne
                        If fTwo <= rTwo Then

                            t(1, indexT) = fOne - rTwo
                        Else
                            t(1, indexT) = fOne - fTwo
                        End If
                        indexT += 1
                    End If

                End If
            Next
        Next
        Return t
    End Function

    ''' <summary>
    ''' Returns 0 when no line covers board at feet, 1 when a forward line does, 2 when a reverse
    ''' line does and 3 when both do. A forward line covers feet when it has loads, StartFootage is
    ''' at or below feet and the rounded-up EndFootage is above it. The scan stops at the first
    ''' match, or at the first line that starts beyond feet, which relies on forward lines being in
    ''' rising footage order.
    ''' </summary>
    Public Function GetGraph(ByVal board As Integer, ByVal feet As Integer) As Integer
        'this func loops thru all read in tape lines and if tape line and board match and tape lines footage is covered by feet 
        'loop, add to tot
        Dim line, tot As Integer
        For line = 0 To mForward.Count - 1
            'check for forward first
            If Forwards(line).Loads <> 0 And Forwards(line).StartFootage <= feet And Common.RoundUp(Forwards(line).EndFootage) > feet Then
                If board >= Forwards(line).Start And board <= Forwards(line).Stop Then
                    tot += 1
                    Exit For 'prevents from having same number?
                End If
            ElseIf Forwards(line).StartFootage > feet Then
                Exit For
            End If
        Next
        ' Reverse lines run from high footage down. A line counts while feet lies between its
        ' rounded end and start footage, and the scan stops at the first line whose rounded end
        ' footage is below feet.
        For line = 0 To mReverse.Count - 1
            If Reverses(line).Loads <> 0 And Math.Round(Reverses(line).StartFootage) >= feet And Math.Round(Reverses(line).EndFootage) <= feet Then
                If board >= Reverses(line).Start And board <= Reverses(line).Stop Then
                    tot += 2
                    Exit For
                End If
            ElseIf Math.Round(Reverses(line).EndFootage) < feet Then
                Exit For
            End If
        Next
        Return tot
    End Function
    ''' <summary>
    ''' Each of the four handlers below adds the direction to the collection's event and stays
    ''' silent while mOpening is set.
    ''' </summary>
    Private Sub mForward_FieldChanged(ByVal index As Integer, ByVal errors As String, ByVal lockStop As Boolean, ByVal lockLoads As Boolean, ByVal lockSpeeds As Boolean, ByVal lockFootage As Boolean, ByVal NextLine As Boolean) Handles mForward.FieldChanged
        If mOpening Then Exit Sub
        RaiseEvent FieldChanged(MachineFunctions.Direction.Forward, index, errors, lockStop, lockLoads, lockSpeeds, lockFootage, NextLine)
    End Sub
    Private Sub mForward_ItemRemoved(ByVal index As Integer) Handles mForward.ItemRemoved
        If mOpening Then Exit Sub
        RaiseEvent ItemRemoved(MachineFunctions.Direction.Forward, index)
    End Sub
    Private Sub mReverse_FieldChanged(ByVal index As Integer, ByVal errors As String, ByVal lockStop As Boolean, ByVal lockLoads As Boolean, ByVal lockSpeeds As Boolean, ByVal lockFootage As Boolean, ByVal NextLine As Boolean) Handles mReverse.FieldChanged
        If mOpening Then Exit Sub
        RaiseEvent FieldChanged(MachineFunctions.Direction.Reverse, index, errors, lockStop, lockLoads, lockSpeeds, lockFootage, NextLine)
    End Sub
    Private Sub mReverse_ItemRemoved(ByVal index As Integer) Handles mReverse.ItemRemoved
        If mOpening Then Exit Sub
        RaiseEvent ItemRemoved(MachineFunctions.Direction.Reverse, index)
    End Sub
    ''' <summary>
    ''' Returns an empty string when the pattern can be saved, or its problems separated by line
    ''' feeds. The forward list must end exactly at mTravel and the reverse list exactly at 0. For
    ''' example, an unnamed pattern with no lines gives "Pattern must have a name" and "Loads are
    ''' incomplete" on two lines.
    ''' </summary>
    Public Function Validate() As String
        Dim text As String = ""
        If mPattern = "" Then text &= "Pattern must have a name"
        If mForward.Count = 0 Or mReverse.Count = 0 Then
            If text <> "" Then text &= vbLf
            text &= "Loads are incomplete"
        Else
            If mForward(mForward.Count - 1).EndFootage <> mTravel Then
                If text <> "" Then text &= vbLf
                text &= "Forward loads are incomplete"
            End If
            If mReverse(mReverse.Count - 1).EndFootage <> 0 Then
                If text <> "" Then text &= vbLf
                text &= "Reverse loads are incomplete"
            End If
        End If

        If mIsBase And (mCRatio = "" Or mCSurface = "" Or mCMachine = "" Or mCConditioner = "" Or mCDistance = "") Then
            If text <> "" Then text &= vbLf
            text &= "Base pattern description incomplete"
        End If
        Return text
    End Function
    ''' <summary>
    ''' Relays the forward collection's load errors unchanged, even while mOpening is set.
    ''' </summary>
    Private Sub mForward_LoadError(ByVal description As String, ByVal index As Integer, ByVal code As Integer) Handles mForward.LoadError
        RaiseEvent LoadError(description, index, code)
    End Sub
End Class
