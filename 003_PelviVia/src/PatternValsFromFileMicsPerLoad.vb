''' <summary>
''' Loads one pattern file into a settings object whose meaning comes from line position: each line
''' of the file lands in a fixed slot, from single scalar settings to blocks of 15 values per
''' direction. The constructor reads up to 386 lines into a buffer and then assigns every property
''' from its slot. Most scalar slots get a fallback when the line is blank or zero, and a few are
''' range-checked. Some values depend on values assigned earlier in the same pass, such as Travel,
''' RTravel and AdvanceBufferDrop, so the order of assignments matters. The indexed properties only
''' wrap private arrays and do no checks of their own.
''' </summary>
Public Class PatternValsFromFileMicsPerLoad
    Property ID As Long
    Property Pattern As String
    Property Notes As String

    ''' <summary>
    ''' The constructor never assigns StartCleaning, so it stays 0 unless a caller sets it. Every
    ''' other initializer in this group is replaced by a value read from the file.
    ''' </summary>
    Property CleanOilBoth As Integer = 1
    Property SimultaneousSeparate As Integer = 1
    Property StartCleaning As Integer = 0
    Property StartBrush As Integer
    Property EndCleaning As Integer = 720
    Property SprayOn As Integer = 4
    Property SprayOff As Integer = 30
    Property LastSpray As Integer = 45
    Property OilOnlyDust As Integer = 1
    Property BuffMed As Integer
    Property BuffSlow As Integer
    Property FVPB As Integer
    Property RVPB As Integer
    Property Travel As Integer
    Property RTravel As Integer

    Private mPoints(10) As Decimal
    ''' <summary>
    ''' Each of these arrays has 15 slots, indices 0 to 14, filled from one consecutive 15-line
    ''' block of the file. An index outside 0 to 14 makes the wrapping property throw
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private mForwardStartBoard(14) As String
    Private mForwardStopBoard(14) As String
    Private mForwardLoads(14) As String
    Private mForwardSpeed(14) As String
    Private mReverseStartBoard(14) As String
    Private mReverseStopBoard(14) As String
    Private mReverseLoads(14) As String
    Private mReverseSpeed(14) As String
    Private mForwardEndFootage(14) As String
    Private mReverseEndFootage(14) As String
    Private mForwardMicsPerLoad(14) As String
    Private mReverseMicsPerLoad(14) As String
    Private mForwardBufferSpeed(14) As String
    Private mReverseBufferSpeed(14) As String
    Private mForwardTank(14) As String
    Private mReverseTank(14) As String
    Private mForwardTankText(14) As String
    Private mReverseTankText(14) As String
    Private mForwardStartLeftText(14) As String
    Private mForwardStopRightText(14) As String
    Private mReverseStartLeftText(14) As String
    Private mReverseStopRightText(14) As String

    ''' <summary>
    ''' Indexed passthrough to mPoints; the array itself enforces the 0 to 10 bounds.
    ''' </summary>
    Property Points(index As Integer) As Decimal
        Get
            Return mPoints(index)
        End Get
        Set(value As Decimal)
            mPoints(index) = value
        End Set
    End Property

    Property ForwardStartBoard(index As Integer) As String
        Get
            Return mForwardStartBoard(index)
        End Get
        Set(value As String)
            mForwardStartBoard(index) = value
        End Set
    End Property
    Property ForwardStopBoard(index As Integer) As String
        Get
            Return mForwardStopBoard(index)
        End Get
        Set(value As String)
            mForwardStopBoard(index) = value
        End Set
    End Property

    Property ForwardLoads(index As Integer) As String
        Get
            Return mForwardLoads(index)
        End Get
        Set(value As String)
            mForwardLoads(index) = value
        End Set
    End Property
    Property ForwardSpeed(index As Integer) As String
        Get
            Return mForwardSpeed(index)
        End Get
        Set(value As String)
            mForwardSpeed(index) = value
        End Set
    End Property

    Property ReverseStartBoard(index As Integer) As String
        Get
            Return mReverseStartBoard(index)
        End Get
        Set(value As String)
            mReverseStartBoard(index) = value
        End Set
    End Property
    Property ReverseStopBoard(index As Integer) As String
        Get
            Return mReverseStopBoard(index)
        End Get
        Set(value As String)
            mReverseStopBoard(index) = value
        End Set
    End Property

    Property ReverseLoads(index As Integer) As String
        Get
            Return mReverseLoads(index)
        End Get
        Set(value As String)
            mReverseLoads(index) = value
        End Set
    End Property
    Property ReverseSpeed(index As Integer) As String
        Get
            Return mReverseSpeed(index)
        End Get
        Set(value As String)
            mReverseSpeed(index) = value
        End Set
    End Property

    Property ForwardEndfootage(index As Integer) As String
        Get
            Return mForwardEndFootage(index)
        End Get
        Set(value As String)
            mForwardEndFootage(index) = value
        End Set
    End Property

    Property ReverseEndfootage(index As Integer) As String
        Get
            Return mReverseEndFootage(index)
        End Get
        Set(value As String)
            mReverseEndFootage(index) = value
        End Set
    End Property

    Property ForwardMicsPerLoad(index As Integer) As String
        Get
            Return mForwardMicsPerLoad(index)
        End Get
        Set(value As String)
            mForwardMicsPerLoad(index) = value
        End Set
    End Property
    Property ReverseMicsPerLoad(index As Integer) As String
        Get
            Return mReverseMicsPerLoad(index)
        End Get
        Set(value As String)
            mReverseMicsPerLoad(index) = value
        End Set
    End Property
    Property ForwardBufferSpeed(index As Integer) As String
        Get
            Return mForwardBufferSpeed(index)
        End Get
        Set(value As String)
            mForwardBufferSpeed(index) = value
        End Set
    End Property
    Property ReverseBufferSpeed(index As Integer) As String
        Get
            Return mReverseBufferSpeed(index)
        End Get
        Set(value As String)
            mReverseBufferSpeed(index) = value
        End Set
    End Property

    Property ForwardTank(index As Integer) As String
        Get
            Return mForwardTank(index)
        End Get
        Set(value As String)
            mForwardTank(index) = value
        End Set
    End Property
    Property ReverseTank(index As Integer) As String
        Get
            Return mReverseTank(index)
        End Get
        Set(value As String)
            mReverseTank(index) = value
        End Set
    End Property
    Property ForwardTankText(index As Integer) As String
        Get
            Return mForwardTankText(index)
        End Get
        Set(value As String)
            mForwardTankText(index) = value
        End Set
    End Property
    Property ReverseTankText(index As Integer) As String
        Get
            Return mReverseTankText(index)
        End Get
        Set(value As String)
            mReverseTankText(index) = value
        End Set
    End Property
    Property ForwardStartLeftText(index As Integer) As String
        Get
            Return mForwardStartLeftText(index)
        End Get
        Set(value As String)
            mForwardStartLeftText(index) = value
        End Set
    End Property
    Property ForwardStopRightText(index As Integer) As String
        Get
            Return mForwardStopRightText(index)
        End Get
        Set(value As String)
            mForwardStopRightText(index) = value
        End Set
    End Property
    Property ReverseStartLeftText(index As Integer) As String
        Get
            Return mReverseStartLeftText(index)
        End Get
        Set(value As String)
            mReverseStartLeftText(index) = value
        End Set
    End Property
    Property ReverseStopRightText(index As Integer) As String
        Get
            Return mReverseStopRightText(index)
        End Get
        Set(value As String)
            mReverseStopRightText(index) = value
        End Set
    End Property
    ''' <summary>
    ''' The constructor always assigns each of these from the file, applying its own fallbacks for
    ''' blank or zero lines. The initial values written here are therefore overwritten whenever the
    ''' object is built from a path.
    ''' </summary>
    Property DistanceToEndOfLane As Integer = 727
    Property NoOilNearFouline As Integer = 20
    Property StartOil As Integer = 135
    Property StartCleaner As Integer = 200
    Property DropSqueegee As Integer = 195
    Property DropDuster As Integer = 190
    Property Open1 As Integer
    Property LastCleanerSquirt As Integer = 50
    Property LiftDuster As Integer = 0
    Property StopDuster As Integer = 12
    Property CleaningDistance As Integer
    Property BufferUpStopDelay As Integer = 6
    Property AdvanceBufferDrop As Integer = 11
    Property TankSelection As Integer = 4
    Property BackEndStripSpeedAdjustment As Integer
    Property Open4 As Integer
    Property Open5 As Integer
    Property DropBrushInReverse As Integer

    Property MicsPerLoadOnOff As Integer = 0
    Property CleanerVolPercent As Integer = 1
    Property LDSTravel As Integer= 480
    Property LDSAdvancedBufferDrop As Integer= 480
    Property CleanerRatioMainMix As Integer = 4
    Property CleanerRatioBackEndMix As Integer= 4
    Property CleanerRatioBackEndDistance As Integer= 59

    Property TankAConditioner As String
    Property TankBConditioner As String
    ''' <summary>
    ''' Loading happens inside construction, so any failure to open the file or to convert a line
    ''' surfaces as an exception from New.
    ''' </summary>
    Sub New(Path As String)
        OpenPatterAssignValues(Path)
    End Sub

    ''' <summary>
    ''' Reads the file line by line into a position-indexed buffer, then maps each position to a
    ''' property. File line N, counting from 0, always feeds slot N. Lines past 386 are ignored, and
    ''' a short file behaves as if its missing lines held "0".
    ''' </summary>
    Private Sub OpenPatterAssignValues(Path As String)
        Dim FutureUse(385) As String
        Dim sr As IO.StreamReader
        Dim I As Integer = 0

        ' Starts every slot as an empty string before any file line is read.
        For x = 0 To 385
            FutureUse(x) = ""
        Next
        sr = New IO.StreamReader(Path)
        If Not sr Is Nothing Then
            For I = 0 To 385
                ' ReadLine returns Nothing once the file ends, so the checks below turn the
                ' missing lines into "0".
                FutureUse(I) = sr.ReadLine()
                Console.WriteLine(I & " " & FutureUse(I))
                If FutureUse(I) = "" And I < 14 And I > 2 Or IsNothing(FutureUse(I)) Then
                    FutureUse(I) = "0"
                End If
                If I = 255 AndAlso (FutureUse(I) = "" Or IsNothing(FutureUse(I))) Then
                    FutureUse(I) = My.Settings.DefaultMicroLiters
                End If
            Next
            sr.Close()
        End If
        ID = CInt(FutureUse(0))
        Pattern = FutureUse(1)
        Notes = FutureUse(2)
        ' Only 1, 2, 4 and 8 are kept; anything else, including a blank that became "0", falls
        ' back to 1.
        Select Case CInt(FutureUse(3))
            Case 1, 2, 4, 8
                CleanOilBoth = FutureUse(3)
            Case Else
                CleanOilBoth = 1

        End Select
        SimultaneousSeparate = FutureUse(4)
        StartBrush = FutureUse(5)
        ' Accepts values from 118 to 750 inclusive. For example, "800" or "0" give 720, and "500"
        ' gives 500.
        If FutureUse(6) < 118 Or FutureUse(6) > 750 Then
            EndCleaning = 720
        Else
            EndCleaning = FutureUse(6)
        End If
        If CInt(FutureUse(7)) < 2 Then
            OilOnlyDust = FutureUse(7)
            BuffMed = FutureUse(8)
            BuffSlow = FutureUse(9)
            ' Zero or blank buff speeds become 56 and 57; a BuffSlow of exactly 1 is also
            ' replaced.
            If BuffMed < 1 Then
                BuffMed = 56
            End If
            If BuffSlow < 2 Then
                BuffSlow = 57
            End If
            LastSpray = 45
            SprayOn = 4
            SprayOff = 30
        Else
            LastSpray = FutureUse(7)
            SprayOn = FutureUse(8)
            SprayOff = FutureUse(9)
            OilOnlyDust = 1
            BuffMed = 56
            BuffSlow = 57
        End If

        If LastSpray < 20 Or LastSpray > 57 Then
            LastSpray = 45
        End If
        If SprayOn < 3 Or SprayOn > 15 Then
            SprayOn = 7
        End If
        If SprayOff < 20 Or SprayOff > 45 Then
            SprayOff = 25
        End If

        FVPB = FutureUse(10)
        RVPB = FutureUse(11)
        Travel = FutureUse(12)
        RTravel = FutureUse(13)
        For I = 14 To 28
            mForwardStartBoard(I - 14) = FutureUse(I)
        Next
        For I = 29 To 43
            mForwardStopBoard(I - 29) = FutureUse(I)
        Next
        For I = 44 To 58
            mForwardLoads(I - 44) = FutureUse(I)
        Next
        For I = 59 To 73
            mForwardSpeed(I - 59) = FutureUse(I)
        Next

        For I = 75 To 89
            mReverseStartBoard(I - 75) = FutureUse(I)
        Next
        For I = 90 To 104
            mReverseStopBoard(I - 90) = FutureUse(I)
        Next
        For I = 105 To 119
            mReverseLoads(I - 105) = FutureUse(I)
        Next
        For I = 120 To 134
            mReverseSpeed(I - 120) = FutureUse(I)
        Next
        For I = 136 To 150
            mForwardEndFootage(I - 136) = FutureUse(I)
        Next
        For I = 151 To 165
            mForwardStartLeftText(I - 151) = FutureUse(I)
        Next
        For I = 166 To 180
            mForwardStopRightText(I - 166) = FutureUse(I)
        Next
        For I = 181 To 195
            mReverseStartLeftText(I - 181) = FutureUse(I)
        Next
        For I = 196 To 210
            mReverseStopRightText(I - 196) = FutureUse(I)
        Next
        For I = 211 To 225
            mReverseEndFootage(I - 211) = FutureUse(I)
        Next
        ' Non-numeric text, including blank lines, is stored as 0 instead of throwing.
        For I = 227 To 237
            If IsNumeric(FutureUse(I)) Then
                mPoints(I - 227) = FutureUse(I)
            Else
                mPoints(I - 227) = 0
            End If
        Next

        If FutureUse(238) = "" Then
            FutureUse(238) = 716
        End If
        If CInt(FutureUse(238)) = 0 Then
            DistanceToEndOfLane = 716
        Else
            DistanceToEndOfLane = FutureUse(238)
        End If
        If FutureUse(239) = "" Then
            FutureUse(239) = 30
        End If
        If CInt(FutureUse(239)) = 0 Then
            NoOilNearFouline = 30
        Else
            NoOilNearFouline = FutureUse(239)
        End If
        If FutureUse(240) = "" Then
            FutureUse(240) = 135
        End If
        If CInt(FutureUse(240)) = 0 Then
            StartOil = 135
        Else
            StartOil = FutureUse(240)
        End If
        If FutureUse(241) = "" Then
            FutureUse(241) = 200
        End If
        If CInt(FutureUse(241)) = 0 Then
            StartCleaner = 200
        Else
            StartCleaner = FutureUse(241)
        End If
        If FutureUse(242) = "" Then
            FutureUse(242) = 190
        End If
        If CInt(FutureUse(242)) = 0 Then
            DropSqueegee = 190
        Else
            DropSqueegee = FutureUse(242)
        End If
        If FutureUse(243) = "" Then
            FutureUse(243) = 190
        End If
        If CInt(FutureUse(243)) = 0 Then
            DropDuster = 190
        Else
            DropDuster = FutureUse(243)
        End If
        ' Open1 has no zero check, so a blank line simply yields 0.
        If FutureUse(244) = "" Then
            FutureUse(244) = 0
        End If
        Open1 = FutureUse(244)
        If FutureUse(245) = "" Then
            FutureUse(245) = 50
        End If
        If CInt(FutureUse(245)) = 0 Then
            LastCleanerSquirt = 50
        Else
            LastCleanerSquirt = FutureUse(245)
        End If
        ' A zero and the fallback are both 0, so only a nonzero line changes LiftDuster.
        If FutureUse(246) = "" Then
            FutureUse(246) = 0
        End If
        If CInt(FutureUse(246)) = 0 Then
            LiftDuster = 0
        Else
            LiftDuster = FutureUse(246)
        End If
        If FutureUse(247) = "" Then
            FutureUse(247) = 12
        End If
        If CInt(FutureUse(247)) = 0 Then
            StopDuster = 12
        Else
            StopDuster = FutureUse(247)
        End If

        If FutureUse(248) = "" Then
            FutureUse(248) = 716
        End If
        If CInt(FutureUse(248)) = 0 Then
            CleaningDistance = 716
        Else
            CleaningDistance = FutureUse(248)
        End If
        ' Here the fallback is 0, so the initializer of 6 never survives loading.
        If FutureUse(249) = "" Then
            FutureUse(249) = 0
        End If
        If CInt(FutureUse(249)) = 0 Then
            BufferUpStopDelay = 0
        Else
            BufferUpStopDelay = FutureUse(249)
        End If
        If FutureUse(250) = "" Then
            FutureUse(250) = Travel
        End If
        If CInt(FutureUse(250)) > Travel Then
            FutureUse(250) = Travel
        End If
        ' Select Case takes the first matching case, so 0 and 11 win even when RTravel is larger.
        ' For example, with Travel 60 and RTravel 20, "70" gives 60, "15" gives 20 and "40" gives
        ' 40.
        Select Case CInt(FutureUse(250))
            Case 0
                AdvanceBufferDrop = Travel
            Case 11
                AdvanceBufferDrop = FutureUse(255)
            Case Is <= RTravel
                AdvanceBufferDrop = RTravel
            Case Else
                AdvanceBufferDrop = FutureUse(250)
        End Select
        If FutureUse(251) = "" Then
            FutureUse(251) = 50
        End If
        If CInt(FutureUse(251)) = 0 Then
            TankSelection = 4
        Else
            TankSelection = FutureUse(251)
        End If
        If FutureUse(252) = "" Then
            FutureUse(252) = 4552
        End If
        If CInt(FutureUse(252)) = 0 Then
            BackEndStripSpeedAdjustment = 4552
        Else
            BackEndStripSpeedAdjustment = FutureUse(252)
        End If
        Open4 = FutureUse(253)
        Open5 = FutureUse(254)
        If FutureUse(255) = "" Or FutureUse(255) = "0" Then
            FutureUse(255) = Travel
        End If
        If CInt(FutureUse(255)) > Travel Then
            FutureUse(255) = Travel
        End If
        DropBrushInReverse = FutureUse(255)


        For I = 256 To 270
            mForwardMicsPerLoad(I - 256) = FutureUse(I)
        Next
        For I = 271 To 285
            mReverseMicsPerLoad(I - 271) = FutureUse(I)
        Next
        For I = 286 To 300
            mForwardBufferSpeed(I - 286) = FutureUse(I)
        Next
        For I = 301 To 315
            mReverseBufferSpeed(I - 301) = FutureUse(I)
        Next

        ' Taken as is; a blank line inside the file would fail the Integer conversion.
        MicsPerLoadOnOff = FutureUse(316)
        ' A "0" becomes 1. Only the exact text "0" is replaced, not other spellings of zero.
        If FutureUse(317) = "0" Then
            FutureUse(317) = "1"
        End If
        CleanerVolPercent = FutureUse(317)
        If FutureUse(318) = "0" Then
            FutureUse(318) = Common.FeetToCounts(Travel).ToString()
        End If
        LDSTravel = FutureUse(318)
        ' Relies on AdvanceBufferDrop having been resolved earlier, so that block must keep
        ' running before this one.
        If FutureUse(319) = "0" Then
            FutureUse(319) = Common.FeetToCounts(AdvanceBufferDrop).ToString()
        End If
        LDSAdvancedBufferDrop = FutureUse(319)
        ' Both cleaner ratios fall back to the same application setting when the line is "0" or
        ' blank.
        Select Case FutureUse(320)
            Case "0", ""
                CleanerRatioMainMix = My.Settings.DefaultCleanerRatio
            Case Else
                CleanerRatioMainMix = FutureUse(320)
        End Select
        Select Case FutureUse(321)
            Case "0", ""
                CleanerRatioBackEndMix = My.Settings.DefaultCleanerRatio
            Case Else
                CleanerRatioBackEndMix = FutureUse(321)
        End Select
        ' A "0" becomes 59; a blank line inside the file is not replaced.
        If FutureUse(322) = "0" Then
            FutureUse(322) = "59"
        End If
        CleanerRatioBackEndDistance = FutureUse(322)

        If FutureUse(323) = "0" Or FutureUse(323) = "" Then
            FutureUse(323) = "4"
        End If
        TankSelection = FutureUse(323)

        ' Tank conditioner names fall back to the TankA and TankB application settings when the
        ' line is "0" or blank.
        If FutureUse(324) = "0" Or FutureUse(324) = "" Then
            FutureUse(324) = My.Settings.TankA
        End If
        TankAConditioner = (FutureUse(324))

        If FutureUse(325) = "0" Or FutureUse(325) = "" Then
            FutureUse(325) = My.Settings.TankB
        End If
        TankBConditioner = FutureUse(325)

        ' Tank numbers for the 15 forward and 15 reverse entries; a blank line is stored as "0".
        For I = 326 To 340
            If FutureUse(I) = "" Or FutureUse(I) = "0" Then
                mForwardTank(I - 326) = "0"
            Else
                mForwardTank(I - 326) = FutureUse(I)
            End If
        Next

        For I = 341 To 355
            If FutureUse(I) = "" Or FutureUse(I) = "0" Then
                mReverseTank(I - 341) = "0"
            Else
                mReverseTank(I - 341) = FutureUse(I)
            End If
        Next

        ' Tank letters for each entry; a blank line or "0" is stored as "A".
        For I = 356 To 370
            If FutureUse(I) = "" Or FutureUse(I) = "0" Then
                mForwardTankText(I - 356) = "A"
            Else
                mForwardTankText(I - 356) = FutureUse(I)
            End If
        Next

        For I = 371 To 385
            If FutureUse(I) = "" Or FutureUse(I) = "0" Then
                mReverseTankText(I - 371) = "A"
            Else
                mReverseTankText(I - 371) = FutureUse(I)
            End If
        Next
    End Sub

End Class
