' Builds one pattern's settings from a flat string array of at least 386 fields (indices 0 to
' 385), one field per slot. The constructor stores four fallback values and then parses the array
' in a single pass. The parse first normalizes blanks, then converts and range-checks the scalar
' settings, then copies fixed blocks of 15 consecutive slots into the indexed arrays that the
' indexed properties expose. Blank or zero fields are overwritten with their defaults inside the
' caller's own array before conversion, so the caller sees those changes. Numeric slots rely on
' implicit String-to-number conversion, so text that is not a number throws.
Imports EnhancedSerialPort1

Public Class PatternValsFromFileMicsPerLoad
    ''' <summary>
    ''' These four fields hold the constructor's fallback arguments and are read only while parsing:
    ''' microliters for index 255, cleaner ratio for indices 320 and 321, and tank names for indices
    ''' 324 and 325.
    ''' </summary>
    Dim mDefaultMicroLiters As String
    Dim mDefaultCleanerRatio As String
    Dim mTankA As String
    Dim mTankB As String

    Public Property ID As Long
    Public Property Pattern As String
    Public Property Notes As String
    ''' <summary>
    ''' The parse assigns nearly every scalar property, which replaces these initializers. The
    ''' effective fallbacks are the ones in the parse, and some differ from the initializers.
    ''' StartCleaning is not assigned by the parse and keeps 0.
    ''' </summary>
    Public Property CleanOilBoth As Integer = 1
    Public Property SimultaneousSeparate As Integer = 1
    Public Property StartCleaning As Integer = 0
    Public Property StartBrush As Integer
    Public Property EndCleaning As Integer = 720
    Public Property SprayOn As Integer = 4
    Public Property SprayOff As Integer = 30
    Public Property LastSpray As Integer = 45
    Public Property OilOnlyDust As Integer = 1
    Public Property BuffMed As Integer
    Public Property BuffSlow As Integer
    Public Property FVPB As Integer
    Public Property RVPB As Integer
    Public Property Travel As Integer
    Public Property RTravel As Integer
    Private mPoints(10) As Decimal
    ''' <summary>
    ''' This is the default member, so obj(i) reads or writes Points(i). Valid indices are 0 to 10
    ''' (11 slots), filled from fields 227 to 237.
    ''' </summary>
    Default Public Property Points(index As Integer) As Decimal
        Get
            Return mPoints(index)
        End Get
        Set(value As Decimal)
            mPoints(index) = value
        End Set
    End Property
    ''' <summary>
    ''' Each of these backing arrays has 15 slots (indices 0 to 14), and each is filled from one
    ''' 15-field block of the input. An index outside that range throws in both the getter and the
    ''' setter.
    ''' </summary>
    Private mForwardStartBoard(14) As String

    Public Property ForwardStartBoard(index As Integer) As String
        Get
            Return mForwardStartBoard(index)
        End Get
        Set(value As String)
            mForwardStartBoard(index) = value
        End Set
    End Property
    Private mForwardStopBoard(14) As String

    Public Property ForwardStopBoard(index As Integer) As String
        Get
            Return mForwardStopBoard(index)
        End Get
        Set(value As String)
            mForwardStopBoard(index) = value
        End Set
    End Property
    Private mForwardLoads(14) As String

    Public Property ForwardLoads(index As Integer) As String
        Get
            Return mForwardLoads(index)
        End Get
        Set(value As String)
            mForwardLoads(index) = value
        End Set
    End Property
    Private mForwardSpeed(14) As String

    Public Property ForwardSpeed(index As Integer) As String
        Get
            Return mForwardSpeed(index)
        End Get
        Set(value As String)
            mForwardSpeed(index) = value
        End Set
    End Property
    Private mReverseStartBoard(14) As String

    Public Property ReverseStartBoard(index As Integer) As String
        Get
            Return mReverseStartBoard(index)
        End Get
        Set(value As String)
            mReverseStartBoard(index) = value
        End Set
    End Property
    Private mReverseStopBoard(14) As String

    Public Property ReverseStopBoard(index As Integer) As String
        Get
            Return mReverseStopBoard(index)
        End Get
        Set(value As String)
            mReverseStopBoard(index) = value
        End Set
    End Property
    Private mReverseLoads(14) As String

    Public Property ReverseLoads(index As Integer) As String
        Get
            Return mReverseLoads(index)
        End Get
        Set(value As String)
            mReverseLoads(index) = value
        End Set
    End Property
    Private mReverseSpeed(14) As String

    Public Property ReverseSpeed(index As Integer) As String
        Get
            Return mReverseSpeed(index)
        End Get
        Set(value As String)
            mReverseSpeed(index) = value
        End Set
    End Property
    Private mForwardEndFootage(14) As String

    Public Property ForwardEndfootage(index As Integer) As String
        Get
            Return mForwardEndFootage(index)
        End Get
        Set(value As String)
            mForwardEndFootage(index) = value
        End Set
    End Property
    Private mReverseEndFootage(14) As String

    Public Property ReverseEndfootage(index As Integer) As String
        Get
            Return mReverseEndFootage(index)
        End Get
        Set(value As String)
            mReverseEndFootage(index) = value
        End Set
    End Property
    Private mForwardMicsPerLoad(14) As String

    Public Property ForwardMicsPerLoad(index As Integer) As String
        Get
            Return mForwardMicsPerLoad(index)
        End Get
        Set(value As String)
            mForwardMicsPerLoad(index) = value
        End Set
    End Property
    Private mReverseMicsPerLoad(14) As String

    Public Property ReverseMicsPerLoad(index As Integer) As String
        Get
            Return mReverseMicsPerLoad(index)
        End Get
        Set(value As String)
            mReverseMicsPerLoad(index) = value
        End Set
    End Property
    Private mForwardBufferSpeed(14) As String

    Public Property ForwardBufferSpeed(index As Integer) As String
        Get
            Return mForwardBufferSpeed(index)
        End Get
        Set(value As String)
            mForwardBufferSpeed(index) = value
        End Set
    End Property
    Private mReverseBufferSpeed(14) As String

    Public Property ReverseBufferSpeed(index As Integer) As String
        Get
            Return mReverseBufferSpeed(index)
        End Get
        Set(value As String)
            mReverseBufferSpeed(index) = value
        End Set
    End Property
    Private mForwardTank(14) As String

    Public Property ForwardTank(index As Integer) As String
        Get
            Return mForwardTank(index)
        End Get
        Set(value As String)
            mForwardTank(index) = value
        End Set
    End Property
    Private mReverseTank(14) As String

    Public Property ReverseTank(index As Integer) As String
        Get
            Return mReverseTank(index)
        End Get
        Set(value As String)
            mReverseTank(index) = value
        End Set
    End Property
    Private mForwardTankText(14) As String

    Public Property ForwardTankText(index As Integer) As String
        Get
            Return mForwardTankText(index)
        End Get
        Set(value As String)
            mForwardTankText(index) = value
        End Set
    End Property
    Private mReverseTankText(14) As String

    Public Property ReverseTankText(index As Integer) As String
        Get
            Return mReverseTankText(index)
        End Get
        Set(value As String)
            mReverseTankText(index) = value
        End Set
    End Property

    ''' <summary>
    ''' These four text arrays follow the same 15-slot layout and are filled from fields 151 to 210.
    ''' </summary>
    Private mForwardStartLeftText(14) As String
    Private mForwardStopRightText(14) As String
    Private mReverseStartLeftText(14) As String
    Private mReverseStopRightText(14) As String
    Public Property ForwardStartLeftText(index As Integer) As String
        Get
            Return mForwardStartLeftText(index)
        End Get
        Set(value As String)
            mForwardStartLeftText(index) = value
        End Set
    End Property
    Public Property ForwardStopRightText(index As Integer) As String
        Get
            Return mForwardStopRightText(index)
        End Get
        Set(value As String)
            mForwardStopRightText(index) = value
        End Set
    End Property
    Public Property ReverseStartLeftText(index As Integer) As String
        Get
            Return mReverseStartLeftText(index)
        End Get
        Set(value As String)
            mReverseStartLeftText(index) = value
        End Set
    End Property
    Public Property ReverseStopRightText(index As Integer) As String
        Get
            Return mReverseStopRightText(index)
        End Get
        Set(value As String)
            mReverseStopRightText(index) = value
        End Set
    End Property
    ''' <summary>
    ''' Only the parse sets these values. For example, a blank or zero field 238 gives 716, not the
    ''' 727 written here, and field 239 gives 30, not 20.
    ''' </summary>
    Public Property DistanceToEndOfLane As Integer = 727
    Public Property NoOilNearFouline As Integer = 20
    Public Property StartOil As Integer = 135
    Public Property StartCleaner As Integer = 200
    Public Property DropSqueegee As Integer = 195
    Public Property DropDuster As Integer = 190
    Public Property Open1 As Integer
    Public Property LastCleanerSquirt As Integer = 50
    Public Property LiftDuster As Integer = 0
    Public Property StopDuster As Integer = 12
    Public Property CleaningDistance As Integer
    Public Property BufferUpStopDelay As Integer = 6
    Public Property AdvanceBufferDrop As Integer = 11
    Public Property TankSelection As Integer = 4
    Public Property BackEndStripSpeedAdjustment As Integer
    Public Property Open4 As Integer
    Public Property Open5 As Integer
    Public Property DropBrushInReverse As Integer
    Public Property MicsPerLoadOnOff As Integer = 0
    Public Property CleanerVolPercent As Integer = 1
    Public Property LDSTravel As Integer = 480
    Public Property LDSAdvancedBufferDrop As Integer = 480
    Public Property CleanerRatioMainMix As Integer = 4
    Public Property CleanerRatioBackEndMix As Integer = 4
    Public Property CleanerRatioBackEndDistance As Integer = 59
    Public Property TankAConditioner As String
    Public Property TankBConditioner As String
    ''' <summary>
    ''' Path is the field array, not a file path. The fallback fields must be set before parsing
    ''' because the parse reads them.
    ''' </summary>
    Sub New(ByVal Path As String(), ByVal DefaultMicroLiters As String, ByVal DefaultCleanerRatio As String, ByVal TankA As String, ByVal TankB As String)
        mDefaultMicroLiters = DefaultMicroLiters
        mDefaultCleanerRatio = DefaultCleanerRatio
        mTankA = TankA
        mTankB = TankB
        OpenPatterAssignValues(Path)
    End Sub
    ''' <summary>
    ''' The steps run in a fixed order. Travel and RTravel (fields 12 and 13) must be assigned
    ''' before fields 250, 255 and 318 fall back to them. AdvanceBufferDrop must be assigned before
    ''' field 319 converts it.
    ''' </summary>
    Private Sub OpenPatterAssignValues(ByVal patternArray As String())

        Dim i As Integer = 0
        ' The normalization pass writes each index and its raw value to the console before
        ' changing it.
        For i = 0 To 385
            Console.WriteLine(i & " " & patternArray(i))
            ' And binds tighter than Or. So a Nothing entry at any index becomes "0", while an
            ' empty string becomes "0" only at indices 3 to 13.
            If patternArray(i) = "" And i < 14 And i > 2 Or IsNothing(patternArray(i)) Then
                patternArray(i) = "0"
            End If
            ' Only an empty string reaches this replacement, because a Nothing entry was already
            ' set to "0" a line above.
            If i = 255 Then
                If patternArray(i) = "" Or IsNothing(patternArray(i)) Then
                    patternArray(i) = mDefaultMicroLiters

                End If
            End If
        Next

        ' CInt produces an Integer that is widened to Long, so an ID outside the Integer range
        ' throws.
        ID = CInt(patternArray(0))
        Pattern = patternArray(1)
        Notes = patternArray(2)
        ' Only the codes 1, 2, 4 and 8 are kept. For example, "3" or "0" gives 1.
        Select Case CInt(patternArray(3))
            Case 1, 2, 4, 8
                CleanOilBoth = patternArray(3)
            Case Else
                CleanOilBoth = 1
        End Select

        ' Fields 4 and 5 cannot be blank at this point, because the first loop turned blanks at
        ' indices 3 to 13 into "0".
        SimultaneousSeparate = patternArray(4)
        StartBrush = patternArray(5)

        '----------------------------------------------------------
        'Override all end cleaning values if value is original value used for everything
        '----------------------------------------------------------
        If patternArray(6) < 118 Or patternArray(6) > 750 Then
            ' The comparison converts the string to a number. For example, "100" or "800" gives
            ' 720, while "600" is kept.
            EndCleaning = 720
        Else
            EndCleaning = patternArray(6)
        End If

        '----------------------------------------------------------
        If CInt(patternArray(7)) < 2 Then
            'pattern controls dusts so read each value
            OilOnlyDust = patternArray(7)
            ' In this branch, fields 7 to 9 are dust settings. A BuffMed below 1 becomes 56 and a
            ' BuffSlow below 2 becomes 57, and the three spray values are fixed.
            BuffMed = patternArray(8)
            BuffSlow = patternArray(9)
            If BuffMed < 1 Then BuffMed = 56
            If BuffSlow < 2 Then BuffSlow = 57
            LastSpray = 45
            SprayOn = 4
            SprayOff = 30
        Else
            'dusts are off so last spray, sprayon, spray off are controlled from file
            LastSpray = patternArray(7)
            ' In this branch, the same three fields carry spray values instead, and the dust
            ' settings are fixed at 1, 56 and 57.
            SprayOn = patternArray(8)
            SprayOff = patternArray(9)
            OilOnlyDust = 1
            BuffMed = 56
            BuffSlow = 57
        End If
        ' These ranges apply in both branches. For example, fields 7 to 9 holding "50", "2" and
        ' "40" give LastSpray 50, SprayOn 7 (2 is below 3) and SprayOff 40.
        If LastSpray < 20 Or LastSpray > 57 Then LastSpray = 45
        If SprayOn < 3 Or SprayOn > 15 Then SprayOn = 7
        If SprayOff < 20 Or SprayOff > 45 Then SprayOff = 25

        ' Travel and RTravel are read here because later fallbacks and clamps depend on them.
        FVPB = patternArray(10)
        RVPB = patternArray(11)
        Travel = patternArray(12)
        RTravel = patternArray(13)

        ' Each loop copies 15 fields (start to start+14) into slots 0 to 14. The forward blocks
        ' use fields 14 to 28, 29 to 43, 44 to 58 and 59 to 73.
        Dim arraystart As Integer = 14
        For i = arraystart To arraystart + 14
            mForwardStartBoard(i - arraystart) = patternArray(i)
        Next
        arraystart = 29
        For i = arraystart To arraystart + 14
            mForwardStopBoard(i - arraystart) = patternArray(i)
        Next

        arraystart = 44
        For i = arraystart To arraystart + 14
            mForwardLoads(i - arraystart) = patternArray(i)
        Next

        arraystart = 59
        For i = arraystart To arraystart + 14
            mForwardSpeed(i - arraystart) = patternArray(i)
        Next

        '--------------------------------------------------
        'reverse
        '--------------------------------------------------
        arraystart = 75
        ' The reverse blocks start at 75 and use fields 75 to 89, 90 to 104, 105 to 119 and 120 to
        ' 134. Field 74 is not copied into any member.
        For i = arraystart To arraystart + 14
            mReverseStartBoard(i - arraystart) = patternArray(i)
        Next
        arraystart = 90
        For i = arraystart To arraystart + 14
            mReverseStopBoard(i - arraystart) = patternArray(i)
        Next


        arraystart = 105
        For i = arraystart To arraystart + 14
            mReverseLoads(i - arraystart) = patternArray(i)
        Next

        arraystart = 120
        For i = arraystart To arraystart + 14
            mReverseSpeed(i - arraystart) = patternArray(i)
        Next
        '--------------------------------------------------
        'End Btn pressed Feet In EEPROM
        '--------------------------------------------------
        arraystart = 136
        ' Forward end footage comes from fields 136 to 150, and reverse end footage comes from
        ' fields 211 to 225.
        For i = arraystart To arraystart + 14
            mForwardEndFootage(i - arraystart) = patternArray(i)
        Next

        ' The left and right text blocks occupy fields 151 to 165, 166 to 180, 181 to 195 and 196
        ' to 210, in that order.
        arraystart = 151
        For i = arraystart To arraystart + 14
            mForwardStartLeftText(i - arraystart) = patternArray(i)
        Next
        arraystart = 166
        For i = arraystart To arraystart + 14
            mForwardStopRightText(i - arraystart) = patternArray(i)
        Next

        arraystart = 181
        For i = arraystart To arraystart + 14
            mReverseStartLeftText(i - arraystart) = patternArray(i)
        Next
        arraystart = 196
        For i = arraystart To arraystart + 14
            mReverseStopRightText(i - arraystart) = patternArray(i)
        Next
        arraystart = 211

        For i = arraystart To arraystart + 14
            mReverseEndFootage(i - arraystart) = patternArray(i)
        Next
        ' Eleven fields become Points 0 to 10. Any value that IsNumeric rejects is stored as 0, so
        ' this block never throws on text.
        For i = 227 To 237
            If IsNumeric(patternArray(i)) Then
                mPoints(i - 227) = patternArray(i)
            Else
                mPoints(i - 227) = 0
            End If


        Next
        ' Fields 238 to 252 follow one pattern. A blank is written back into the array as the
        ' default so that CInt can convert it, and a zero then maps to the same default. The
        ' effect is that blank and "0" behave alike.
        If patternArray(238) = "" Then
            patternArray(238) = 716
        End If
        If CInt(patternArray(238)) = 0 Then
            DistanceToEndOfLane = 716
        Else
            DistanceToEndOfLane = patternArray(238)
        End If
        If patternArray(239) = "" Then
            patternArray(239) = 30
        End If
        If CInt(patternArray(239)) = 0 Then
            NoOilNearFouline = 30
        Else
            NoOilNearFouline = patternArray(239)
        End If

        If patternArray(240) = "" Then
            patternArray(240) = 135
        End If
        If CInt(patternArray(240)) = 0 Then
            StartOil = 135
        Else
            StartOil = patternArray(240)
        End If
        If patternArray(241) = "" Then
            patternArray(241) = 200
        End If
        If CInt(patternArray(241)) = 0 Then
            StartCleaner = 200
        Else
            StartCleaner = patternArray(241)
        End If
        If patternArray(242) = "" Then
            patternArray(242) = 190
        End If
        If CInt(patternArray(242)) = 0 Then
            DropSqueegee = 190
        Else
            DropSqueegee = patternArray(242)
        End If
        If patternArray(243) = "" Then
            patternArray(243) = 190
        End If
        If CInt(patternArray(243)) = 0 Then
            DropDuster = 190
        Else
            DropDuster = patternArray(243)
        End If

        ' A blank index 244 reads as 0. Indices 253, 254 and 316 are taken without a default, so
        ' they must hold a number.
        If patternArray(244) = "" Then
            patternArray(244) = 0
        End If
        Open1 = patternArray(244)
        If patternArray(245) = "" Then
            patternArray(245) = 50
        End If
        If CInt(patternArray(245)) = 0 Then
            LastCleanerSquirt = 50
        Else
            LastCleanerSquirt = patternArray(245)
        End If
        If patternArray(246) = "" Then
            patternArray(246) = 0
        End If
        If CInt(patternArray(246)) = 0 Then
            LiftDuster = 0
        Else
            LiftDuster = patternArray(246)
        End If
        If patternArray(247) = "" Then
            patternArray(247) = 12
        End If
        If CInt(patternArray(247)) = 0 Then
            StopDuster = 12
        Else
            StopDuster = patternArray(247)
        End If
        If patternArray(248) = "" Then
            patternArray(248) = 716
        End If
        If CInt(patternArray(248)) = 0 Then
            CleaningDistance = 716
        Else
            CleaningDistance = patternArray(248)
        End If
        If patternArray(249) = "" Then
            patternArray(249) = 0
        End If
        If CInt(patternArray(249)) = 0 Then
            BufferUpStopDelay = 0
        Else
            BufferUpStopDelay = patternArray(249)
        End If
        ' This is clamped to the range from RTravel to Travel. For example, with Travel 480 and
        ' RTravel 60, "500" gives 480, "30" gives 60 and "200" gives 200. Zero is tested first, so
        ' "0" gives Travel even though 0 is at most RTravel.
        If patternArray(250) = "" Then patternArray(250) = Travel
        If CInt(patternArray(250)) > Travel Then patternArray(250) = Travel
        Select Case CInt(patternArray(250))
            Case 0
                AdvanceBufferDrop = Travel
            Case Is <= RTravel
                AdvanceBufferDrop = RTravel
            Case Else
                AdvanceBufferDrop = patternArray(250)
        End Select
        ' A blank field 251 yields 50 and a zero yields 4. TankSelection is reassigned from field
        ' 323 further down, so field 323 decides the final value.
        If patternArray(251) = "" Then
            patternArray(251) = 50
        End If
        If CInt(patternArray(251)) = 0 Then
            TankSelection = 4
        Else
            TankSelection = patternArray(251)
        End If
        ' A blank or zero field 252 gives 4552.
        If patternArray(252) = "" Then
            patternArray(252) = 4552
        End If
        If CInt(patternArray(252)) = 0 Then
            BackEndStripSpeedAdjustment = 4552
        Else
            BackEndStripSpeedAdjustment = patternArray(252)
        End If
        Open4 = patternArray(253)
        Open5 = patternArray(254)
        ' A blank field 255 already holds the default microliters from the first loop. A value of
        ' "" or "0" falls back to Travel, and anything larger than Travel is cut to Travel.
        If patternArray(255) = "" Or patternArray(255) = "0" Then
            patternArray(255) = Travel
        End If

        If CInt(patternArray(255)) > Travel Then patternArray(255) = Travel

        DropBrushInReverse = patternArray(255)
        ' The microliter and buffer speed blocks use fields 256 to 270, 271 to 285, 286 to 300 and
        ' 301 to 315.
        arraystart = 256
        For i = arraystart To arraystart + 14
            mForwardMicsPerLoad(i - arraystart) = patternArray(i)
        Next

        arraystart = 271
        For i = arraystart To arraystart + 14
            mReverseMicsPerLoad(i - arraystart) = patternArray(i)
        Next

        arraystart = 286

        For i = arraystart To arraystart + 14
            mForwardBufferSpeed(i - arraystart) = patternArray(i)
        Next
        arraystart = 301
        For i = arraystart To arraystart + 14
            mReverseBufferSpeed(i - arraystart) = patternArray(i)
        Next
        ' Field 317 maps only "0" to "1". A blank field 317 is not replaced, so it must hold a
        ' number for the conversion to succeed.
        MicsPerLoadOnOff = patternArray(316)
        If patternArray(317) = "0" Then
            patternArray(317) = "1"
        End If
        CleanerVolPercent = patternArray(317)
        ' A zero field 318 or 319 is replaced with MachineFunctions.FeetToCounts applied to Travel
        ' or to AdvanceBufferDrop. That is why AdvanceBufferDrop must already be computed.
        If patternArray(318) = "0" Then patternArray(318) = MachineFunctions.FeetToCounts(Travel).ToString
        LDSTravel = patternArray(318)
        If patternArray(319) = "0" Then patternArray(319) = MachineFunctions.FeetToCounts(AdvanceBufferDrop).ToString
        LDSAdvancedBufferDrop = patternArray(319)
        ' A "0" or blank ratio takes the constructor's default cleaner ratio, which is then
        ' converted to Integer, so that default must be numeric.
        Select Case patternArray(320)
            Case "0", ""
                CleanerRatioMainMix = mDefaultCleanerRatio
            Case Else
                CleanerRatioMainMix = patternArray(320)
        End Select
        Select Case patternArray(321)
            Case "0", ""
                CleanerRatioBackEndMix = mDefaultCleanerRatio
            Case Else
                CleanerRatioBackEndMix = patternArray(321)
        End Select
        ' A "0" gives 59 for field 322 and 4 for field 323. Field 323 overrides the TankSelection
        ' set from field 251.
        If patternArray(322) = "0" Then patternArray(322) = "59"
        CleanerRatioBackEndDistance = patternArray(322)
        If patternArray(323) = "0" Then patternArray(323) = "4"
        TankSelection = patternArray(323)
        ' A "0" or blank conditioner name takes the TankA or TankB value passed to the
        ' constructor.
        If patternArray(324) = "0" Or patternArray(324) = "" Then patternArray(324) = mTankA
        TankAConditioner = patternArray(324)
        If patternArray(325) = "0" Or patternArray(325) = "" Then patternArray(325) = mTankB
        TankBConditioner = patternArray(325)

        ' In the per-board tank blocks, fields 326 to 340 and 341 to 355, a blank is stored as "0"
        ' so that every slot holds a value.
        For i = 326 To 340
            If patternArray(i) = "" Or patternArray(i) = "0" Then
                mForwardTank(i - 326) = "0"
            Else
                mForwardTank(i - 326) = patternArray(i)
            End If
        Next
        For i = 341 To 355
            If patternArray(i) = "" Or patternArray(i) = "0" Then
                mReverseTank(i - 341) = "0"
            Else
                mReverseTank(i - 341) = patternArray(i)
            End If
        Next
        ' In the tank text blocks, fields 356 to 370 and 371 to 385, a blank or "0" becomes "A".
        For i = 356 To 370
            If patternArray(i) = "" Or patternArray(i) = "0" Then
                mForwardTankText(i - 356) = "A"
            Else
                mForwardTankText(i - 356) = patternArray(i)
            End If
        Next
        For i = 371 To 385
            If patternArray(i) = "" Or patternArray(i) = "0" Then
                mReverseTankText(i - 371) = "A"
            Else
                mReverseTankText(i - 371) = patternArray(i)
            End If
        Next


    End Sub

End Class
