' Holds one lane pattern's settings and two ordered lists of load lines, one for forward travel
' and one for reverse, and moves them to and from a fixed 386-line text layout.
' OpenPatternFromFile fills the fields and lists from a PatternValsFromFileMicsPerLoad reader,
' clamping some values that fall out of range. It then replays everything to listeners as
' PatternSettings, one PatternOpenLines per line, and finally PatternOpened. Reload replays the
' same sequence from memory, and SaveAsTC writes each field back at a fixed position. While
' mOpening is set, field-change and removal notifications from the two lists are swallowed instead
' of forwarded. Read-only helpers total oil per direction or tank, check completeness, and map
' which boards and distances the lines cover for graphing.
Imports MachineFunctions
Imports System.IO
Public Class PatternMicsPerLoad
    ''' <summary>
    ''' Raised only by mForward_LoadError, which passes the forward list's description, index and
    ''' code through unchanged.
    ''' </summary>
    Public Event LoadError(ByVal description As String, ByVal index As Integer, ByVal code As Integer)
    ''' <summary>
    ''' Relayed from either list's FieldChanged with the list's direction added in front; suppressed
    ''' while mOpening is set.
    ''' </summary>
    Public Event FieldChanged(ByVal direction As MachineFunctions.Direction, ByVal index As Integer, ByVal errors As String _
        , ByVal lockStop As Boolean, ByVal lockLoads As Boolean, ByVal lockSpeeds As Boolean, ByVal lockFootage As Boolean, ByVal NextLine As Boolean)
    ''' <summary>
    ''' Relayed from either list's ItemRemoved with its direction; also suppressed while mOpening is
    ''' set.
    ''' </summary>
    Public Event ItemRemoved(ByVal direction As MachineFunctions.Direction, ByVal index As Integer)
    Public Event PatternSettings()
    ''' <summary>
    ''' Raised once per load line, in list order, by OpenPatternFromFile and Reload. Loads, speed,
    ''' mics per load, buffer speed and tank are numeric on the lines and are converted implicitly
    ''' to these String parameters.
    ''' </summary>
    Public Event PatternOpenLines(ByVal direction As MachineFunctions.Direction, ByVal index As Integer, ByVal startBoard As String, ByVal stopBoard As String, ByVal loads As String, ByVal speed As String, ByVal MicsPerLoad As String, ByVal BufferSpeed As String, ByVal Tank As String)
    Public Event PatternOpened()
    ''' <summary>
    ''' These four values are handed to the file reader on every open; mDefaultMicroLiters is also
    ''' converted with CInt for any line whose mics-per-load reads exactly "0".
    ''' </summary>
    Private mDefaultMicroLiters As String
    Private mDefaultCleanerRatio As String
    Private mTankA As String
    Private mTankB As String
    Private mMachine As MachineFunctions.Machine
    Private mModel As MachineFunctions.MachineAndModel

    ''' <summary>
    ''' Stores the reader defaults, sets the starting values and builds two empty lists that receive
    ''' Me as their owner. Field initializers run before this body, so values assigned here, such as
    ''' CleanOilBoth 3 and OilOnlyDust 1, override the declared ones. Fields not assigned here keep
    ''' their declared defaults.
    ''' </summary>
    Public Sub New(ByVal DefaultMicroLiters As String, ByVal DefaultCleanerRatio As String, ByVal TankA As String, ByVal TankB As String)
        mDefaultMicroLiters = DefaultMicroLiters
        mDefaultCleanerRatio = DefaultCleanerRatio
        mTankA = TankA
        mTankB = TankB
        ' -1 is the starting ID; SaveAsTC writes whatever mId holds as the first line without
        ' checking it.
        mId = -1
        mCreated = Date.Now
        mUpdated = Date.Now
        Pattern = ""
        mNotes = ""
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
        ' With FVPB and mTravel left at -1, AllowForward returns False until both are given
        ' positive values.
        FVPB = -1
        mRVPB = -1
        ' Assigned straight to the field, so the trimming that the Travel setter triggers does not
        ' run here.
        mTravel = -1
        mRTravel = -1
        mCRatio = ""
        mCSurface = ""
        mCMachine = ""
        mCConditioner = ""
        mCDistance = ""
        ' The lists are built last. Until then mForward and mReverse are Nothing, and
        ' CheckForwardsAndReverse returns at once if it is reached.
        mForward = New Jalmeria.PatternLoadScreensMicsPerLoad(MachineFunctions.Direction.Forward, Me, MachineFunctions.Lang)
        mReverse = New Jalmeria.PatternLoadScreensMicsPerLoad(MachineFunctions.Direction.Reverse, Me, MachineFunctions.Lang)
    End Sub
    ''' <summary>
    ''' Declared WithEvents so the Handles methods at the end of the class receive each list's
    ''' events. Assigning a new list instance, as OpenPatternFromFile and the Forwards setter do,
    ''' moves those handlers to the new instance.
    ''' </summary>
    Private WithEvents mReverse As Jalmeria.PatternLoadScreensMicsPerLoad
    Private WithEvents mForward As Jalmeria.PatternLoadScreensMicsPerLoad
    Dim mId As Long
    Dim mIsBase As Boolean
    Dim mBase As String
    Dim mPattern As String
    Dim mNotes As String
    ''' <summary>
    ''' This 0 and several other initializers below are replaced by the constructor or by
    ''' OpenPatternFromFile; they only matter for fields neither of them sets.
    ''' </summary>
    Dim mCleanOilBoth As Integer = 0
    Dim mDistanceToEndOfLane As Integer = 727
    Dim mNoOilNearFouline As Integer = 20
    Dim mStartOil As Integer = 135
    Dim mStartCleaner As Integer = 200
    Dim mDropSqueegee As Integer = 195
    Dim mDropDuster As Integer = 190
    Dim mLastCleanerSquirt As Integer = 50
    Dim mLiftDuster As Integer = 0
    Dim mStopDuster As Integer = 12
    Dim mBufferUpStopDelay As Integer = 6
    Dim mAdvanceBufferDrop As Integer = 11
    Dim mTankSelection As Integer = 4
    Dim mOpen1 As Integer
    Dim mCleaningDistance As Integer
    Dim mBackEndStripSpeedAdjustment As Integer
    Dim mOpen4 As Integer
    Dim mOpen5 As Integer
    Dim mSimultaneousSeparate As Integer
    Dim mStartCleaning As Integer
    Dim mStartBrush As Integer
    Dim mDropBrushInReverse As Integer
    Dim mEndCleaning As Integer
    Dim mOilOnlyDust As Integer
    Dim mBuffMed As Integer
    Dim mBuffSlow As Integer
    Dim mSprayOff As Integer
    Dim mSprayOn As Integer
    Dim mLastSpray As Integer
    Dim mFVPB As Integer
    Dim mRVPB As Integer
    Dim mTravel As Integer
    Dim mRTravel As Integer
    Dim mFilePath As String
    Dim mLoading As Boolean
    Dim mLaneMachine As MachineFunctions.MachineAndModel
    Dim mFLastIndex As Integer
    Dim mRLastIndex As Integer
    Dim mCRatio As String
    Dim mCSurface As String
    Dim mCMachine As String
    Dim mCConditioner As String
    Dim mCDistance As String
    ''' <summary>
    ''' Set True for the whole of OpenPatternFromFile's reading phase and for Reload's replay. While
    ''' it is True, the FieldChanged and ItemRemoved relays return early, but the LoadError relay
    ''' does not check it.
    ''' </summary>
    Dim mOpening As Boolean
    ''' <summary>
    ''' The constructor sets both dates to Date.Now; nothing else in this class changes them.
    ''' </summary>
    Private mCreated As Date = Nothing
    Private mUpdated As Date = Nothing
    Dim mCustomerId As Long
    Dim mIsDesign As Boolean
    ''' <summary>
    ''' Eleven entries, indices 0 to 10. SaveAsTC stores them at positions 227 to 237, and
    ''' OpenPatternFromFile copies all eleven back from the reader.
    ''' </summary>
    Dim mPoints(10) As Decimal
    Dim mMicsPerLoad As Integer

    Dim mBufferSpeed As Integer
    Dim mTank As Integer
    Dim mMicsPerLoadOnOff As Integer = 0
    Dim mCleanerVolPercent As Integer = 1
    Dim mLDSTravel As Integer
    Dim mLDSAdvancedBufferDrop As Integer
    Dim mCleanerRatioMainMix As Integer = 4
    Dim mCleanerRatioBackEndMix As Integer = 4
    Dim mCleanerRatioBackEndDistance As Integer = 59
    ''' <summary>
    ''' These two strings are written verbatim at positions 324 and 325 of the saved layout.
    ''' </summary>
    Dim mTankAConditioner As String
    Dim mTankBConditioner As String

    Public Property CleanerRatioBackEndDistance() As Integer
        Get
            Return mCleanerRatioBackEndDistance
        End Get
        Set(ByVal value As Integer)
            mCleanerRatioBackEndDistance = value
        End Set
    End Property
    Public Property CleanerRatioBackEndMix() As Integer
        Get
            Return mCleanerRatioBackEndMix
        End Get
        Set(ByVal value As Integer)
            mCleanerRatioBackEndMix = value
        End Set
    End Property
    Public Property CleanerRatioMainMix() As Integer
        Get
            Return mCleanerRatioMainMix
        End Get
        Set(ByVal value As Integer)
            mCleanerRatioMainMix = value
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

    Public Property Open1() As Integer
        Get
            Return mOpen1

        End Get
        Set(ByVal Value As Integer)
            mOpen1 = Value
        End Set
    End Property
    Public Property CleaningDistance() As Integer
        Get
            Return mCleaningDistance
        End Get
        Set(ByVal Value As Integer)
            mCleaningDistance = Value
        End Set
    End Property
    Public Property BackEndStripSpeedAdjustment() As Integer
        Get
            Return mBackEndStripSpeedAdjustment
        End Get
        Set(ByVal Value As Integer)
            mBackEndStripSpeedAdjustment = Value
        End Set
    End Property
    Public Property Open4() As Integer
        Get
            Return mOpen4
        End Get
        Set(ByVal Value As Integer)
            mOpen4 = Value
        End Set
    End Property
    Public Property Open5() As Integer
        Get
            Return mOpen5
        End Get
        Set(ByVal Value As Integer)
            mOpen5 = Value
        End Set
    End Property
    Public Property DistanceToEndOfLane() As Integer
        Get
            Return mDistanceToEndOfLane
        End Get
        Set(ByVal Value As Integer)
            mDistanceToEndOfLane = Value
        End Set
    End Property
    Public Property NoOilNearFouline() As Integer
        Get
            Return mNoOilNearFouline
        End Get
        Set(ByVal Value As Integer)
            mNoOilNearFouline = Value
        End Set
    End Property
    Public Property StartOil() As Integer
        Get
            Return mStartOil
        End Get
        Set(ByVal Value As Integer)
            mStartOil = Value
        End Set
    End Property
    Public Property StartCleaner() As Integer
        Get
            Return mStartCleaner
        End Get
        Set(ByVal Value As Integer)
            mStartCleaner = Value
        End Set
    End Property
    Public Property DropSqueegee() As Integer
        Get
            Return mDropSqueegee
        End Get
        Set(ByVal Value As Integer)
            mDropSqueegee = Value
        End Set
    End Property
    Public Property DropDuster() As Integer
        Get
            Return mDropDuster
        End Get
        Set(ByVal Value As Integer)
            mDropDuster = Value
        End Set
    End Property
    Public Property LastCleanerSquirt() As Integer
        Get
            Return mLastCleanerSquirt
        End Get
        Set(ByVal Value As Integer)
            mLastCleanerSquirt = Value
        End Set
    End Property
    Public Property LiftDuster() As Integer
        Get
            Return mLiftDuster
        End Get
        Set(ByVal Value As Integer)
            mLiftDuster = Value
        End Set
    End Property
    Public Property StopDuster() As Integer
        Get
            Return mStopDuster
        End Get
        Set(ByVal Value As Integer)
            mStopDuster = Value
        End Set
    End Property
    Public Property BufferUpStopDelay() As Integer
        Get
            Return mBufferUpStopDelay
        End Get
        Set(ByVal Value As Integer)
            mBufferUpStopDelay = Value
        End Set
    End Property
    Public Property AdvanceBufferDrop() As Integer
        Get
            Return mAdvanceBufferDrop
        End Get
        Set(ByVal Value As Integer)
            mAdvanceBufferDrop = Value
        End Set
    End Property
    Public Property TankSelection() As Integer
        Get
            Return mTankSelection
        End Get
        Set(ByVal Value As Integer)
            mTankSelection = Value
        End Set
    End Property

    ''' <summary>
    ''' Default indexer over mPoints; only indices 0 to 10 are valid, and any other index raises
    ''' IndexOutOfRangeException.
    ''' </summary>
    Default Public Property Points(ByVal index As Integer) As Decimal
        Get
            Return mPoints(index)
        End Get
        Set(ByVal Value As Decimal)
            mPoints(index) = Value
        End Set
    End Property

    Public Property CustomerId() As Long
        Get
            Return mCustomerId
        End Get
        Set(ByVal Value As Long)
            mCustomerId = Value
        End Set
    End Property
    Public Property CRatio() As String
        Get
            Return mCRatio
        End Get
        Set(ByVal Value As String)
            mCRatio = Value
        End Set
    End Property
    ''' <summary>
    ''' The spelling TankACondioner is the property's public name; it reads and writes
    ''' mTankAConditioner.
    ''' </summary>
    Public Property TankACondioner() As String
        Get
            Return mTankAConditioner
        End Get
        Set(ByVal Value As String)
            mTankAConditioner = Value
        End Set
    End Property
    Public Property TankBCondioner() As String
        Get
            Return mTankBConditioner
        End Get
        Set(ByVal Value As String)
            mTankBConditioner = Value
        End Set
    End Property
    ''' <summary>
    ''' Set once by the constructor to the time the object was created.
    ''' </summary>
    Public ReadOnly Property Created() As Date
        Get
            Return mCreated
        End Get
    End Property

    Public ReadOnly Property Updated() As Date
        Get
            Return mUpdated
        End Get
    End Property
    Public Property CSurface() As String
        Get
            Return mCSurface
        End Get
        Set(ByVal Value As String)
            mCSurface = Value
        End Set
    End Property
    Public Property CMachine() As String
        Get
            Return mCMachine
        End Get
        Set(ByVal Value As String)
            mCMachine = Value
        End Set
    End Property
    Public Property CConditioner() As String
        Get
            Return mCConditioner
        End Get
        Set(ByVal Value As String)
            mCConditioner = Value
        End Set
    End Property
    Public Property CDistance() As String
        Get
            Return mCDistance
        End Get
        Set(ByVal Value As String)
            mCDistance = Value
        End Set
    End Property
    Public Property IsBase() As Boolean
        Get
            Return mIsBase
        End Get
        Set(ByVal Value As Boolean)
            mIsBase = Value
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

    Public Property ID() As Long
        Get
            Return mId
        End Get
        Set(ByVal Value As Long)
            mId = Value
        End Set
    End Property

    Public Property Pattern() As String
        Get
            Return mPattern
        End Get
        Set(ByVal Value As String)
            mPattern = Value
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return mNotes
        End Get
        Set(ByVal Value As String)
            mNotes = Value
        End Set
    End Property
    Public Property CleanOilBoth() As Integer
        Get
            Return mCleanOilBoth
        End Get
        Set(ByVal Value As Integer)
            mCleanOilBoth = Value
        End Set
    End Property
    Public Property SimultaneousSeparate() As Integer
        Get
            Return mSimultaneousSeparate
        End Get
        Set(ByVal Value As Integer)
            mSimultaneousSeparate = Value
        End Set
    End Property
    Public Property StartBrush() As Integer
        Get
            Return mStartBrush
        End Get
        Set(ByVal Value As Integer)
            mStartBrush = Value
        End Set
    End Property
    Public Property DropBrushInReverse() As Integer
        Get
            Return mDropBrushInReverse
        End Get
        Set(ByVal Value As Integer)
            mDropBrushInReverse = Value
        End Set
    End Property
    Public Property StartCleaning() As Integer
        Get
            Return mStartCleaning
        End Get
        Set(ByVal Value As Integer)
            mStartCleaning = Value
        End Set
    End Property
    Public Property EndCleaning() As Integer
        Get
            Return mEndCleaning
        End Get
        Set(ByVal Value As Integer)
            mEndCleaning = Value
        End Set
    End Property
    Public Property OilOnlyDust() As Integer
        Get
            Return mOilOnlyDust
        End Get
        Set(ByVal Value As Integer)
            mOilOnlyDust = Value
        End Set
    End Property
    Public Property BuffMed() As Integer
        Get
            Return mBuffMed
        End Get
        Set(ByVal Value As Integer)
            mBuffMed = Value
        End Set
    End Property
    Public Property BuffSlow() As Integer
        Get
            Return mBuffSlow
        End Get
        Set(ByVal Value As Integer)
            mBuffSlow = Value
        End Set
    End Property

    Public Property SprayOn() As Integer
        Get
            Return mSprayOn
        End Get
        Set(ByVal Value As Integer)
            mSprayOn = Value
        End Set
    End Property
    Public Property SprayOff() As Integer
        Get
            Return mSprayOff
        End Get
        Set(ByVal Value As Integer)
            mSprayOff = Value
        End Set
    End Property

    Public Property LastSpray() As Integer
        Get
            Return mLastSpray
        End Get
        Set(ByVal Value As Integer)
            mLastSpray = Value
        End Set
    End Property

    Public Property FVPB() As Integer
        Get
            Return mFVPB
        End Get
        Set(ByVal Value As Integer)
            mFVPB = Value
        End Set
    End Property
    Public Property RVPB() As Integer
        Get
            Return mRVPB
        End Get
        Set(ByVal Value As Integer)
            mRVPB = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting Travel immediately calls CheckForwardsAndReverse, which can remove trailing forward
    ''' lines beyond the new distance and trailing reverse lines. RTravel, FVPB and the other
    ''' distance setters trigger no trimming.
    ''' </summary>
    Public Property Travel() As Integer
        Get
            Return mTravel
        End Get
        Set(ByVal Value As Integer)
            mTravel = Value
            Me.CheckForwardsAndReverse()
        End Set
    End Property
    Public Property RTravel() As Integer
        Get
            Return mRTravel
        End Get
        Set(ByVal Value As Integer)
            mRTravel = Value
        End Set
    End Property
    ''' <summary>
    ''' Replacing the forward list rewires the WithEvents handlers to the new instance; the reverse
    ''' list can only be replaced from inside the class.
    ''' </summary>
    Public Property Forwards() As Jalmeria.PatternLoadScreensMicsPerLoad
        Get
            Return mForward
        End Get
        Set(ByVal Value As Jalmeria.PatternLoadScreensMicsPerLoad)
            mForward = Value
        End Set
    End Property
    Public ReadOnly Property Reverses() As Jalmeria.PatternLoadScreensMicsPerLoad
        Get
            Return mReverse
        End Get
    End Property
    ''' <summary>
    ''' Picks the forward list for Forward and the reverse list for any other direction. It then
    ''' sums each line's TotalOilMicsPerBoard into the property's implicit return variable, which
    ''' starts at 0 on every call, and divides by 1000. Example: lines holding 1500 and 2500 give
    ''' 4000 / 1000 = 4. An empty list gives 0.
    ''' </summary>
    Public ReadOnly Property TotalOilMicsPerBoard(ByVal direction As MachineFunctions.Direction) As Single
        Get
            Dim l As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then
                l = mForward
            Else
                l = mReverse
            End If
            Dim cnt As Integer

            For cnt = 0 To l.Count - 1
                TotalOilMicsPerBoard += l.Item(cnt).TotalOilMicsPerBoard

            Next
            Return TotalOilMicsPerBoard / 1000
        End Get
    End Property
    ''' <summary>
    ''' Like TotalOilMicsPerBoard, but only lines whose Tank equals the requested tank are summed.
    ''' Example: tank lines of 1200 and 800 with a third line on the other tank give 2000 / 1000 =
    ''' 2. If no line uses the tank, the result is 0.
    ''' </summary>
    Public ReadOnly Property TotalTankOilMicsPerBoardVolume(ByVal direction As MachineFunctions.Direction, ByVal tank As MachineFunctions.TankEnum) As Single
        Get
            Dim l As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then
                l = mForward
            Else
                l = mReverse
            End If
            Dim cnt As Integer
            Dim TotalTankOil As Single = 0
            For cnt = 0 To l.Count - 1
                If l.Item(cnt).Tank = tank Then
                    TotalTankOil += l.Item(cnt).TotalOilMicsPerBoard
                End If
            Next
            Return TotalTankOil / 1000
        End Get
    End Property
    ''' <summary>
    ''' Same tank filter as TotalTankOilMicsPerBoardVolume, but it sums each line's TotalOil rather
    ''' than its per-board figure before dividing by 1000.
    ''' </summary>
    Public ReadOnly Property TotalTankOilVolume(ByVal direction As MachineFunctions.Direction, ByVal tank As MachineFunctions.TankEnum) As Single
        Get
            Dim l As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then
                l = mForward
            Else
                l = mReverse
            End If
            Dim cnt As Integer
            Dim TotalTankOil As Single = 0
            For cnt = 0 To l.Count - 1
                If l.Item(cnt).Tank = tank Then
                    TotalTankOil += l.Item(cnt).TotalOil
                End If
            Next
            Return TotalTankOil / 1000
        End Get
    End Property
    ''' <summary>
    ''' Sums TotalOil over every line in the chosen direction through the implicit return variable,
    ''' then divides by 1000.
    ''' </summary>
    Public ReadOnly Property TotalOil(ByVal direction As MachineFunctions.Direction) As Single
        Get
            Dim l As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then
                l = mForward
            Else
                l = mReverse
            End If
            Dim cnt As Integer

            For cnt = 0 To l.Count - 1
                TotalOil += l.Item(cnt).TotalOil

            Next
            Return TotalOil / 1000
        End Get
    End Property
    ''' <summary>
    ''' Sums each line's Crossed value in the chosen direction; unlike the oil totals, the sum is
    ''' not divided by 1000.
    ''' </summary>
    Public ReadOnly Property TotalCrossed(ByVal direction As MachineFunctions.Direction) As Single
        Get
            Dim l As Jalmeria.PatternLoadScreensMicsPerLoad
            If direction = MachineFunctions.Direction.Forward Then
                l = mForward
            Else
                l = mReverse
            End If
            Dim cnt As Integer

            For cnt = 0 To l.Count - 1
                TotalCrossed += l.Item(cnt).Crossed
            Next
            Return TotalCrossed
        End Get
    End Property
    ''' <summary>
    ''' True only when both mTravel and FVPB are above zero; both operands are always evaluated
    ''' because And does not short-circuit.
    ''' </summary>
    Public ReadOnly Property AllowForward() As Boolean
        Get
            Return mTravel > 0 And FVPB > 0
        End Get
    End Property
    ''' <summary>
    ''' Set only by SaveAsTC, to the last path it tried to write; opening a pattern does not change
    ''' it.
    ''' </summary>
    Public ReadOnly Property Path() As String
        Get
            Return mFilePath
        End Get
    End Property

    ''' <summary>
    ''' Walks the forward list from the last line backwards, removing lines whose start or end
    ''' footage exceeds mTravel, and stops at the first line that fits. Only a trailing run is
    ''' removed. Example: with travel 40 and end footages 20, 35, 45 and 50, the lines ending at 50
    ''' and 45 go and 35 stays. The reverse list is then cut at its first line starting at footage
    ''' 0. Its remaining last line is also dropped when it ends at 0 with Loads reading as true.
    ''' </summary>
    Public Sub CheckForwardsAndReverse()
        If IsNothing(mForward) Then Exit Sub
        Dim Cnt As Integer
        Dim backup As Integer = mForward.Count - 1
        For Cnt = backup To 0 Step -1
            If mForward.Item(Cnt).EndFootage > mTravel Or mForward.Item(Cnt).StartFootage > mTravel Then
                mForward.RemoveAt(Cnt)
            Else
                Exit For
            End If
        Next
        ' When the reverse list does not exist yet, only the forward trimming has been done.
        If IsNothing(mReverse) Then Exit Sub
        ' Cnt is reused to hold the index of the first reverse line that starts at 0, with -1
        ' meaning none was found.
        Cnt = -1
        For backup = 0 To mReverse.Count - 1
            If mReverse.Item(backup).StartFootage = 0 Then
                Cnt = backup
                Exit For
            End If
        Next
        If Cnt <> -1 Then
            ' Removes from the end down to the found index, so the positions of lines still to be
            ' removed do not shift during the loop.
            For backup = mReverse.Count - 1 To Cnt Step -1
                mReverse.RemoveAt(backup)
            Next
        End If
        ' This guard is needed because the cut above may have emptied the list, and Item(Count -
        ' 1) would then fail.
        If mReverse.Count > 0 Then


            If mReverse.Item(mReverse.Count - 1).EndFootage = 0 And
                mReverse.Item(mReverse.Count - 1).Loads Then
                mReverse.RemoveAt(mReverse.Count - 1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills 386 strings, indices 0 to 385, and writes one per line, replacing any existing file.
    ''' Each direction has blocks of 15 consecutive slots per line attribute, so slot 14 + n holds
    ''' forward line n's start board. Forward start, stop, loads and speed sit at 14, 29, 44 and 59,
    ''' with end footage at 136 and the two texts at 151 and 166. Reverse start, stop, loads and
    ''' speed sit at 75, 90, 105 and 120. The layout therefore holds 15 lines per direction, which
    ''' matches OpenPatternFromFile's read limit.
    ''' </summary>
    Public Sub SaveAsTC(ByVal path As String)
        Dim fields(385) As String

        Try
            Dim cnt As Integer = 0

            ' Blanks every slot first, so any position the pattern does not fill is written as an
            ' empty line.
            Do
                fields(cnt) = ""
                cnt += 1
            Loop While cnt <= 385

            ' For base patterns the name is rebuilt by joining the five description parts with no
            ' separator; for example "R", "S", "M", "C" and "D" give "RSMCD". The rebuilt name
            ' stays in mPattern after the save.
            If mIsBase = True Then
                mPattern = mCRatio & mCSurface & mCMachine & mCConditioner & mCDistance
            End If

            fields(0) = mId.ToString
            fields(1) = mPattern
            fields(2) = mNotes
            fields(3) = mCleanOilBoth.ToString 'Clean-Oil-Both
            fields(4) = mSimultaneousSeparate.ToString
            ' Position 5 carries StartBrush, which is the value OpenPatternFromFile reads back
            ' into mStartBrush.
            fields(5) = mStartBrush.ToString
            fields(6) = mEndCleaning.ToString
            fields(7) = mOilOnlyDust.ToString
            fields(8) = mBuffMed.ToString
            fields(9) = mBuffSlow.ToString
            fields(10) = mFVPB.ToString
            fields(11) = mRVPB.ToString
            fields(12) = mTravel.ToString
            fields(13) = mRTravel.ToString

            Dim cnt2 As Integer
            ' Line n of the forward list lands at each block's base plus n; for example the second
            ' line (n = 1) puts its start at 15 and its stop at 30.
            For cnt2 = 0 To mForward.Count - 1

                fields(14 + cnt2) = mForward.Item(cnt2).Start.ToString '+ 14
                fields(29 + cnt2) = mForward.Item(cnt2).Stop.ToString '+ 29
                fields(44 + cnt2) = mForward.Item(cnt2).Loads.ToString  '+ 44
                fields(59 + cnt2) = mForward.Item(cnt2).Speed.ToString  '+ 59

                fields(136 + cnt2) = mForward.Item(cnt2).EndFootage.ToString '+ 136
                fields(151 + cnt2) = mForward.Item(cnt2).StartText.ToString '+ 151 Comments
                fields(166 + cnt2) = mForward.Item(cnt2).StopText.ToString '+ 166 Comments
                fields(256 + cnt2) = mForward.Item(cnt2).MicsPerLoad.ToString
                fields(286 + cnt2) = mForward.Item(cnt2).BufferSpeed.ToString
            Next
            ' Reverse blocks are not in ascending order: the comment texts sit at 181 and 196 and
            ' the end footage after them at 211.
            For cnt2 = 0 To mReverse.Count - 1
                fields(75 + cnt2) = mReverse.Item(cnt2).Start.ToString '+ 75
                fields(90 + cnt2) = mReverse.Item(cnt2).Stop.ToString '+ 90
                fields(105 + cnt2) = mReverse.Item(cnt2).Loads.ToString '+ 105
                fields(120 + cnt2) = mReverse.Item(cnt2).Speed.ToString '+ 120
                fields(211 + cnt2) = mReverse.Item(cnt2).EndFootage.ToString '+ 211
                fields(181 + cnt2) = mReverse.Item(cnt2).StartText.ToString '+ 181Comments
                fields(196 + cnt2) = mReverse.Item(cnt2).StopText.ToString '+ 196 Comments
                fields(271 + cnt2) = mReverse.Item(cnt2).MicsPerLoad.ToString
                fields(301 + cnt2) = mReverse.Item(cnt2).BufferSpeed.ToString

            Next
            ' Points 0 to 10 go to positions 227 to 237; each Decimal is converted to a String
            ' implicitly, so it is formatted with the current culture.
            For cnt = 227 To 237
                fields(cnt) = mPoints(cnt - 227)
            Next
            fields(238) = mDistanceToEndOfLane.ToString
            fields(239) = mNoOilNearFouline.ToString
            fields(240) = mStartOil.ToString
            fields(241) = mStartCleaner.ToString
            fields(242) = mDropSqueegee.ToString
            fields(243) = mDropDuster.ToString
            fields(244) = mOpen1.ToString
            fields(245) = mLastCleanerSquirt.ToString
            fields(246) = mLiftDuster.ToString
            fields(247) = mStopDuster.ToString
            fields(248) = mCleaningDistance.ToString
            fields(249) = mBufferUpStopDelay.ToString
            fields(250) = mAdvanceBufferDrop.ToString
            fields(251) = mTankSelection.ToString
            fields(252) = mBackEndStripSpeedAdjustment.ToString
            fields(253) = mOpen4.ToString
            fields(254) = mOpen5.ToString
            fields(255) = mDropBrushInReverse.ToString
            ' Positions 316 to 322 hold the mics-per-load switch, the cleaner volume, the two LDS
            ' values and the three cleaner-ratio values.
            fields(316) = mMicsPerLoadOnOff.ToString
            fields(317) = mCleanerVolPercent.ToString
            fields(318) = mLDSTravel.ToString
            fields(319) = mLDSAdvancedBufferDrop.ToString
            fields(320) = mCleanerRatioMainMix.ToString
            fields(321) = mCleanerRatioBackEndMix.ToString
            fields(322) = mCleanerRatioBackEndDistance.ToString
            ' TankSelection is written a second time here, so positions 251 and 323 always carry
            ' the same value.
            fields(323) = mTankSelection.ToString

            fields(324) = mTankAConditioner
            fields(325) = mTankBConditioner

            ' Tank number and tank text per line: forward at 326 and 356, reverse at 341 and 371.
            For cnt2 = 0 To mForward.Count - 1
                fields(326 + cnt2) = mForward.Item(cnt2).Tank.ToString
                fields(356 + cnt2) = mForward.Item(cnt2).TankText
            Next
            For cnt2 = 0 To mReverse.Count - 1
                fields(341 + cnt2) = mReverse.Item(cnt2).Tank.ToString
                fields(371 + cnt2) = mReverse.Item(cnt2).TankText
            Next

            ' The path is recorded before the file is opened, so Path reports it even if creating
            ' the writer then fails.
            mFilePath = path
            Dim writer As System.IO.StreamWriter
            writer = New System.IO.StreamWriter(mFilePath, False)
            ' The inner Finally closes the writer even when a WriteLine fails; the exception then
            ' reaches the outer Catch.
            Try
                cnt = 0

                Do
                    writer.WriteLine(fields(cnt))
                    cnt += 1
                Loop While cnt <= 385
            Finally
                writer.Close()
            End Try

        Catch ex As Exception
            ' The message is shown to the user first, and the exception is then rethrown so the
            ' caller still sees the failure.
            MsgBox(ex.Message.ToString)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Reads the values through a PatternValsFromFileMicsPerLoad built from the path array and the
    ''' four stored defaults. Fresh, empty lists replace the current ones before any value is
    ''' copied. Lines are added while mOpening is True, so their change notifications are not
    ''' relayed. On any failure the lists and fields are left partly filled, and only a generic
    ''' exception reaches the caller.
    ''' </summary>
    Public Sub OpenPatternFromFile(ByVal path As String())
        Dim pValsFile As New PatternValsFromFileMicsPerLoad(path, mDefaultMicroLiters, mDefaultCleanerRatio, mTankA, mTankB)
        mOpening = True
        mForward = New Jalmeria.PatternLoadScreensMicsPerLoad(MachineFunctions.Direction.Forward, Me, MachineFunctions.Lang)
        mReverse = New Jalmeria.PatternLoadScreensMicsPerLoad(MachineFunctions.Direction.Reverse, Me, MachineFunctions.Lang)

        Try
            mId = pValsFile.ID
            mPattern = pValsFile.Pattern
            mNotes = pValsFile.Notes
            mCleanOilBoth = pValsFile.CleanOilBoth
            mSimultaneousSeparate = pValsFile.SimultaneousSeparate
            mStartBrush = pValsFile.StartBrush

            ' Values outside 118 to 750 fall back to 720; for example 800 becomes 720 and 500 is
            ' kept.
            If pValsFile.EndCleaning < 118 Or pValsFile.EndCleaning > 750 Then
                mEndCleaning = 720
            Else
                mEndCleaning = pValsFile.EndCleaning
            End If
            ' Below 2, the mode and buff speeds come from the file and the three spray values are
            ' reset to 45, 4 and 30. Otherwise the spray values come from the file and the mode is
            ' forced to 1 with buffs 56 and 57. For example, OilOnlyDust 3 ends up stored as 1.
            If pValsFile.OilOnlyDust < 2 Then
                mOilOnlyDust = pValsFile.OilOnlyDust
                mBuffMed = pValsFile.BuffMed
                mBuffSlow = pValsFile.BuffSlow
                ' A BuffMed of 0 or less becomes 56, and a BuffSlow below 2 becomes 57.
                If mBuffMed < 1 Then mBuffMed = 56
                If mBuffSlow < 2 Then mBuffSlow = 57

                mLastSpray = 45
                mSprayOn = 4
                mSprayOff = 30
            Else
                mLastSpray = pValsFile.LastSpray
                mSprayOn = pValsFile.SprayOn
                mSprayOff = pValsFile.SprayOff
                mOilOnlyDust = 1
                mBuffMed = 56
                mBuffSlow = 57
            End If

            ' These clamps run after both branches, with fallbacks that differ from the branch
            ' defaults. For example, a SprayOn of 20 becomes 7 and a SprayOff of 10 becomes 25,
            ' while the first branch's 4 and 30 pass unchanged.
            If mLastSpray < 20 Or mLastSpray > 57 Then mLastSpray = 45
            If mSprayOn < 3 Or mSprayOn > 15 Then mSprayOn = 7
            If mSprayOff < 20 Or mSprayOff > 45 Then mSprayOff = 25

            ' Assigned to the fields directly, so the Travel setter's trimming does not run while
            ' loading.
            mFVPB = pValsFile.FVPB
            mRVPB = pValsFile.RVPB
            mTravel = pValsFile.Travel
            mRTravel = pValsFile.RTravel

            ' Reads at most 15 forward lines, indices 0 to 14, and stops at the first one whose
            ' speed is blank; any lines stored after such a gap are ignored.
            Dim cnt As Integer = 0
            Do

                If pValsFile.ForwardSpeed(cnt) <> "" Then
                    Dim start As Integer
                    ' A blank start board reads as 2 and a blank stop board as 38.
                    If pValsFile.ForwardStartBoard(cnt) = "" Then
                        start = 2
                    Else
                        start = CInt(pValsFile.ForwardStartBoard(cnt))
                    End If
                    Dim stop_ As Integer
                    If pValsFile.ForwardStopBoard(cnt) = "" Then
                        stop_ = 38
                    Else
                        stop_ = CInt(pValsFile.ForwardStopBoard(cnt))
                    End If
                    Dim load As Integer
                    ' A blank loads value is taken as 0.
                    If pValsFile.ForwardLoads(cnt) = "" Then
                        load = 0
                    Else
                        load = CInt(pValsFile.ForwardLoads(cnt))
                    End If
                    Dim micsPerLoad As Integer
                    ' Only an exact "0" switches to the default; a blank value reaches CInt(""),
                    ' which throws, and the load then fails with "Error Loading Pattern".
                    If pValsFile.ForwardMicsPerLoad(cnt) = "0" Then
                        micsPerLoad = CInt(mDefaultMicroLiters)
                    Else
                        micsPerLoad = CInt(pValsFile.ForwardMicsPerLoad(cnt))
                    End If
                    Dim bufferSpeed As Integer
                    ' A buffer speed of "0" or blank becomes 3.
                    If pValsFile.ForwardBufferSpeed(cnt) = "0" Or pValsFile.ForwardBufferSpeed(cnt) = "" Then
                        bufferSpeed = 3
                    Else
                        bufferSpeed = CInt(pValsFile.ForwardBufferSpeed(cnt))
                    End If
                    Dim tank As Integer
                    If pValsFile.ForwardTank(cnt) = "" Then
                        tank = 0
                    Else
                        tank = CInt(pValsFile.ForwardTank(cnt))
                    End If

                    ' Speed and end footage have no blank fallback, so a line with a speed but an
                    ' unparsable footage aborts the whole load.
                    Dim speed As Integer = CInt(pValsFile.ForwardSpeed(cnt))
                    ' The footage is first rounded to one decimal, and any remaining fraction then
                    ' rounds it to a whole number. Decimal rounding is to even, so "12.5" gives
                    ' 12, "13.5" gives 14 and "12.3" gives 12. A negative such as "-2.5" has a
                    ' negative fraction, so it stays at -2.5.
                    Dim footage As Single = Math.Round(CDec(pValsFile.ForwardEndfootage(cnt)), 1)
                    If CDec(pValsFile.ForwardEndfootage(cnt)) - Math.Truncate(CDec(pValsFile.ForwardEndfootage(cnt))) > 0 Then
                        footage = Math.Round(CDec(pValsFile.ForwardEndfootage(cnt)), 0)
                    End If
                    ' The tank text is derived from the tank number through
                    ' MachineFunctions.GetTankText rather than read from the file.
                    mForward.Add(start, stop_, load, speed, footage, micsPerLoad, bufferSpeed, tank, MachineFunctions.GetTankText(tank))
                Else
                    Exit Do
                End If
                cnt += 1
            Loop While cnt <= 14
            cnt = 0
            Do

                ' Reverse lines follow the same rules as forward ones: at most 15, stopping at the
                ' first blank speed, with the same fallbacks for blank fields.
                If pValsFile.ReverseSpeed(cnt) <> "" Then
                    Dim start As Integer
                    If pValsFile.ReverseStartBoard(cnt) = "" Then
                        start = 2
                    Else
                        start = CInt(pValsFile.ReverseStartBoard(cnt))
                    End If
                    Dim stop_ As Integer
                    If pValsFile.ReverseStopBoard(cnt) = "" Then
                        stop_ = 38
                    Else
                        stop_ = CInt(pValsFile.ReverseStopBoard(cnt))
                    End If
                    Dim load As Integer
                    If pValsFile.ReverseLoads(cnt) = "" Then
                        load = 0
                    Else
                        load = CInt(pValsFile.ReverseLoads(cnt))
                    End If
                    Dim micsPerLoad As Integer
                    If pValsFile.ReverseMicsPerLoad(cnt) = "0" Then
                        micsPerLoad = CInt(mDefaultMicroLiters)
                    Else
                        micsPerLoad = CInt(pValsFile.ReverseMicsPerLoad(cnt))
                    End If
                    Dim bufferSpeed As Integer
                    If pValsFile.ReverseBufferSpeed(cnt) = "0" Or pValsFile.ReverseBufferSpeed(cnt) = "" Then
                        bufferSpeed = 3
                    Else
                        bufferSpeed = CInt(pValsFile.ReverseBufferSpeed(cnt))
                    End If
                    Dim tank As Integer
                    If pValsFile.ReverseTank(cnt) = "" Then
                        tank = 0
                    Else
                        tank = CInt(pValsFile.ReverseTank(cnt))
                    End If
                    Dim speed As Integer = CInt(pValsFile.ReverseSpeed(cnt))
                    Dim footage As Single = Math.Round(CDec(pValsFile.ReverseEndfootage(cnt)), 1)
                    If CDec(pValsFile.ReverseEndfootage(cnt)) - Math.Truncate(CDec(pValsFile.ReverseEndfootage(cnt))) > 0 Then
                        footage = Math.Round(CDec(pValsFile.ReverseEndfootage(cnt)), 0)
                    End If
                    mReverse.Add(start, stop_, load, speed, footage, micsPerLoad, bufferSpeed, tank, MachineFunctions.GetTankText(tank))
                Else
                    Exit Do
                End If
                cnt += 1
            Loop While cnt <= 14

            ' All eleven points are copied, filling mPoints exactly.
            For cnt = 0 To 10

                mPoints(cnt) = pValsFile.Points(cnt)
            Next

            mDistanceToEndOfLane = pValsFile.DistanceToEndOfLane
            mNoOilNearFouline = pValsFile.NoOilNearFouline
            mStartOil = pValsFile.StartOil
            mStartCleaner = pValsFile.StartCleaner
            mDropSqueegee = pValsFile.DropSqueegee
            mDropDuster = pValsFile.DropDuster
            mOpen1 = pValsFile.Open1
            mLastCleanerSquirt = pValsFile.LastCleanerSquirt
            mLiftDuster = pValsFile.LiftDuster
            mStopDuster = pValsFile.StopDuster
            mCleaningDistance = pValsFile.CleaningDistance
            mBufferUpStopDelay = pValsFile.BufferUpStopDelay
            mAdvanceBufferDrop = pValsFile.AdvanceBufferDrop
            mTankSelection = pValsFile.TankSelection
            mBackEndStripSpeedAdjustment = pValsFile.BackEndStripSpeedAdjustment
            mOpen4 = pValsFile.Open4
            mOpen5 = pValsFile.Open5
            mDropBrushInReverse = pValsFile.DropBrushInReverse
            mMicsPerLoadOnOff = pValsFile.MicsPerLoadOnOff
            mCleanerVolPercent = pValsFile.CleanerVolPercent
            mLDSTravel = pValsFile.LDSTravel
            mLDSAdvancedBufferDrop = pValsFile.LDSAdvancedBufferDrop
            mCleanerRatioMainMix = pValsFile.CleanerRatioMainMix
            mCleanerRatioBackEndMix = pValsFile.CleanerRatioBackEndMix
            mCleanerRatioBackEndDistance = pValsFile.CleanerRatioBackEndDistance
            mTankSelection = pValsFile.TankSelection
            mTankAConditioner = pValsFile.TankAConditioner
            mTankBConditioner = pValsFile.TankBConditioner

        Catch ex As Exception
            MsgBox(ex.Message)
            mOpening = False
            ' The original message has already been shown, and the caller receives only this
            ' generic exception; mOpening is cleared first so later list events are relayed again.
            Throw New Exception("Error Loading Pattern")
        End Try
        ' mOpening is cleared before the replay. Any list change a listener makes while handling
        ' these events is therefore relayed, which differs from Reload.
        mOpening = False
        ' The order is settings first, then forward lines in index order, then reverse lines, then
        ' PatternOpened, so listeners can rebuild their rows before the final notice.
        RaiseEvent PatternSettings()
        Dim cnt1 As Integer
        For cnt1 = 0 To mForward.Count - 1
            RaiseEvent PatternOpenLines(MachineFunctions.Direction.Forward, cnt1, mForward.Item(cnt1).StartText _
            , mForward.Item(cnt1).StopText, mForward.Item(cnt1).Loads, mForward.Item(cnt1).Speed, mForward.Item(cnt1).MicsPerLoad, mForward.Item(cnt1).BufferSpeed, mForward.Item(cnt1).Tank)
        Next
        For cnt1 = 0 To mReverse.Count - 1
            RaiseEvent PatternOpenLines(MachineFunctions.Direction.Reverse, cnt1, mReverse.Item(cnt1).StartText _
                , mReverse.Item(cnt1).StopText, mReverse.Item(cnt1).Loads, mReverse.Item(cnt1).Speed, mReverse.Item(cnt1).MicsPerLoad, mReverse.Item(cnt1).BufferSpeed, mReverse.Item(cnt1).Tank)
        Next
        RaiseEvent PatternOpened()
    End Sub

    ''' <summary>
    ''' Raises the same event sequence as the end of OpenPatternFromFile from the lists already in
    ''' memory, without reading a file. mOpening stays True through PatternSettings and every line
    ''' event, so list notifications caused by listeners during the replay are not relayed.
    ''' </summary>
    Public Sub Reload()
        mOpening = True
        Dim cnt1 As Integer
        RaiseEvent PatternSettings()
        For cnt1 = 0 To mForward.Count - 1
            RaiseEvent PatternOpenLines(MachineFunctions.Direction.Forward, cnt1, mForward.Item(cnt1).StartText _
            , mForward.Item(cnt1).StopText, mForward.Item(cnt1).Loads, mForward.Item(cnt1).Speed, mForward.Item(cnt1).MicsPerLoad, mForward.Item(cnt1).BufferSpeed, mForward.Item(cnt1).Tank)
        Next
        For cnt1 = 0 To mReverse.Count - 1
            RaiseEvent PatternOpenLines(MachineFunctions.Direction.Reverse, cnt1, mReverse.Item(cnt1).StartText _
                , mReverse.Item(cnt1).StopText, mReverse.Item(cnt1).Loads, mReverse.Item(cnt1).Speed, mReverse.Item(cnt1).MicsPerLoad, mReverse.Item(cnt1).BufferSpeed, mReverse.Item(cnt1).Tank)
        Next
        mOpening = False
        RaiseEvent PatternOpened()
    End Sub


    ''' <summary>
    ''' For boards 1 to 39, adds FVPB × Loads to every board from Start to Stop of each line whose
    ''' Loads reads as true; both directions are weighted by FVPB. The ratio is board 20's total
    ''' over board 2's, rounded to two places through FormatNumber and converted back to Single. It
    ''' is replaced by board 20 over board 38 when that is larger. Example: totals of 40, 20 and 10
    ''' give 2.00 versus 4.00, so 4 is returned. Start and Stop must lie within 0 to 39.
    ''' </summary>
    Public Function GetRatio() As Single
        Dim cntForward(39) As Single
        Dim cntReverse(39) As Single
        Dim cntBoth(39) As Single
        Dim ratio As Single
        Dim totalF As Single
        Dim boards(39) As String
        Dim cnt As Integer

        For cnt = 1 To 39
            cntBoth(cnt) = cnt
        Next
        For Each l As Jalmeria.LoadScreenMicsPerLoad In Forwards
            If l.Loads Then
                For cnt = l.Start To l.Stop
                    cntForward(cnt) += FVPB * l.Loads
                Next
            End If
        Next
        For Each l As Jalmeria.LoadScreenMicsPerLoad In Reverses
            If l.Loads Then
                For cnt = l.Start To l.Stop
                    cntReverse(cnt) += FVPB * l.Loads
                Next
            End If
        Next
        totalF = (cntForward(20) + cntReverse(20))
        ratio = FormatNumber(totalF / (cntForward(2) + cntReverse(2)), 2)
        If FormatNumber(totalF / (cntForward(38) + cntReverse(38)), 2) > ratio Then ratio = FormatNumber(totalF / (cntForward(38) + cntReverse(38)), 2)
        Return ratio
    End Function

    ''' <summary>
    ''' Returns a two-row array with one column per forward line that has nonzero Loads and covers
    ''' the board. Row 0 holds the line's EndFootage and row 1 the absolute FeetTravel. The array
    ''' starts with one zero column, so the first match fills column 0, and with no match the result
    ''' is a single column of zeros.
    ''' </summary>
    Public Function GetForwardArea(ByVal board As Integer) As Single(,)
        Dim areF(1, 0) As Single
        Dim i As Integer
        Dim cnt As Integer

        For cnt = 0 To mForward.Count - 1
            If Forwards.Item(cnt).Loads = 0 Or board < Forwards.Item(cnt).Start Or board > Forwards.Item(cnt).Stop Then Continue For
            ReDim Preserve areF(1, i)
            areF(0, i) = Forwards.Item(cnt).EndFootage
            areF(1, i) = Math.Abs(Forwards.Item(cnt).FeetTravel)
            i += 1
        Next


        Return areF
    End Function
    ''' <summary>
    ''' Mirrors GetForwardArea for reverse lines, but row 0 holds StartFootage; GetCombinedArea
    ''' treats row 0 as the high end and row 0 minus row 1 as the low end.
    ''' </summary>
    Public Function GetReverseArea(ByVal board As Integer) As Single(,)
        Dim areR(1, 0) As Single
        Dim i As Integer
        Dim cnt As Integer
        For cnt = 0 To mReverse.Count - 1
            If Reverses.Item(cnt).Loads = 0 Or board < Reverses.Item(cnt).Start Or board > Reverses.Item(cnt).Stop Then Continue For
            ReDim Preserve areR(1, i)
            areR(0, i) = Reverses.Item(cnt).StartFootage
            areR(1, i) = Math.Abs(Reverses.Item(cnt).FeetTravel)
            i += 1
        Next
        Return areR
    End Function

    ''' <summary>
    ''' Compares every forward span with every reverse span on the board. Each overlapping pair
    ''' records its top, the smaller of the two highs, and its length, that top minus the larger
    ''' low. Example: forward 10 to 30 and reverse 20 to 40 give top 30 and length 10. Spans that
    ''' only touch, where the forward low equals the reverse high, add a zero-length entry. A side
    ''' with no lines contributes its zero column as a zero-length span at 0.
    ''' </summary>
    Public Function GetCombinedArea(ByVal board As Integer) As Single(,)
        Dim areF(,) As Single = GetForwardArea(board)
        Dim fL, fH As Single
        Dim areR(,) As Single = GetReverseArea(board)
        Dim rL, rH As Single
        Dim area(1, 0) As Single
        Dim cntF As Integer
        Dim cntR As Integer
        Dim i2 As Integer

        For cntF = 0 To areF.GetUpperBound(1)
            fH = areF(0, cntF)
            fL = areF(0, cntF) - areF(1, cntF)
            For cntR = 0 To areR.GetUpperBound(1)
                rH = areR(0, cntR)
                rL = areR(0, cntR) - areR(1, cntR)
                ' Skips pairs where the forward span lies wholly above the reverse span; the next
                ' check skips the opposite case.
                If fH > rH And fL > rH Then Continue For
                If rH > fH And rL > fH Then Continue For
                If fH >= rH Then
                    ReDim Preserve area(1, i2)
                    area(0, i2) = rH
                    If fL <= rL Then
                        area(1, i2) = rH - rL
                    Else
                        area(1, i2) = rH - fL
                    End If
                    i2 += 1
                Else
                    ReDim Preserve area(1, i2)
                    area(0, i2) = fH
                    If fL <= rL Then
                        area(1, i2) = fH - rL
                    Else
                        area(1, i2) = fH - fL
                    End If
                    i2 += 1
                End If

            Next
        Next
        Return area

    End Function
    ''' <summary>
    ''' Returns 1 when a forward line covers the board at the given distance, 2 when a reverse one
    ''' does, 3 for both and 0 for neither; each direction counts at most once.
    ''' </summary>
    Public Function GetGraph(ByVal board As Integer, ByVal feet As Integer) As Integer
        Dim cnt As Integer
        Dim i As Integer
        For cnt = 0 To mForward.Count - 1
            ' A forward line matches from StartFootage up to, but not including, the rounded-up
            ' EndFootage. When the distance fits but the board is outside the line's range, the
            ' scan moves to the next line. The scan stops at the first non-matching line whose
            ' start lies beyond the distance.
            If Forwards.Item(cnt).Loads And Forwards.Item(cnt).StartFootage <= feet And MachineFunctions.RoundUp(Forwards.Item(cnt).EndFootage) > feet Then
                If board >= Forwards.Item(cnt).Start And board <= Forwards.Item(cnt).Stop Then
                    i += 1
                    Exit For
                End If
            Else
                If Forwards.Item(cnt).StartFootage > feet Then Exit For
            End If

        Next
        For cnt = 0 To mReverse.Count - 1
            ' A reverse line matches when the distance lies between its rounded end and rounded
            ' start, both inclusive. Example: start 40.4 and end 20.6 round to 40 and 21, so
            ' distances 21 to 40 match and 20 does not. The scan stops at the first non-matching
            ' line whose rounded end lies below the distance.
            If Reverses.Item(cnt).Loads And Math.Round(Reverses.Item(cnt).StartFootage) >= feet And Math.Round(Reverses.Item(cnt).EndFootage) <= feet Then
                If board >= Reverses.Item(cnt).Start And board <= Reverses.Item(cnt).Stop Then
                    i += 2
                    Exit For
                End If
            Else
                If Math.Round(Reverses.Item(cnt).EndFootage) < feet Then Exit For
            End If

        Next

        Return i
    End Function

    ''' <summary>
    ''' This handler and the three below relay list notifications with the direction added, but only
    ''' when no open or replay is in progress.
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
    ''' Returns an empty string when the pattern is complete, or the failing messages joined by line
    ''' feeds. Example: a blank name plus a last forward line ending at 30 with travel 40 gives the
    ''' name message, a line feed, then "Forward loads are incomplete". The end-footage checks use
    ''' exact equality, so a last line ending at 39.9 with travel 40 still fails.
    ''' </summary>
    Public Function Validate() As String

        Validate = ""

        If mPattern = "" Then
            Validate &= "Pattern must have a name"
        End If
        ' If either list is empty, only the one combined message is added and the per-direction
        ' end checks are skipped.
        If mForward.Count = 0 Or mReverse.Count = 0 Then
            If Validate <> "" Then Validate &= vbLf
            Validate &= "Loads are incomplete"
        Else
            If mForward.Item(mForward.Count - 1).EndFootage <> mTravel Then
                If Validate <> "" Then Validate &= vbLf
                Validate &= "Forward loads are incomplete"
            End If
            If mReverse.Item(mReverse.Count - 1).EndFootage <> 0 Then
                If Validate <> "" Then Validate &= vbLf
                Validate &= "Reverse loads are incomplete"
            End If

        End If
        ' A base pattern needs all five description parts, because SaveAsTC builds its name from
        ' them.
        If mIsBase = True And (mCRatio = "" Or mCSurface = "" Or mCMachine = "" Or mCConditioner = "" Or mCDistance = "") Then
            If Validate <> "" Then Validate &= vbLf
            Validate &= "Base pattern description incomplete"
        End If
    End Function

    ''' <summary>
    ''' Unlike the other relays, this one forwards even while mOpening is set.
    ''' </summary>
    Private Sub mForward_LoadError(ByVal description As String, ByVal index As Integer, ByVal code As Integer) Handles mForward.LoadError
        RaiseEvent LoadError(description, index, code)
    End Sub

    ''' <summary>
    ''' Serializable holder for a single path string, with an empty constructor and one that sets
    ''' Path.
    ''' </summary>
    <Serializable()> Private Class Criteria
        Public Path As String
        Public Sub New()
        End Sub
        Public Sub New(ByVal criteriaPath As String)
            Path = criteriaPath
        End Sub
    End Class
End Class
