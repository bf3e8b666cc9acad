' Holds one row of a load-per-range screen: a span of board positions, a load count, a speed and a
' tank choice, and derives footage and oil totals from them. Rows are chained through
' PreviousLoadScreen. Each row's start footage is the previous row's end footage, so reading
' EndFootage recomputes the chain back to the first row. Forward rows move up from 0, and reverse
' rows move down from the pattern's Travel. Oil totals multiply a per-board amount by Crossed and
' double it when both tanks are selected, decided by TankText for the listed models and by the
' pattern's TankSelection otherwise.
Imports System.Math
Imports PelviVia.MachineFunctions

Namespace Jalmeria
Public Class LoadScreenMicsPerLoad
    Private mStart As Integer
    Private mStop As Integer
    Private mLoads As Integer
    Private mSpeed As Integer
    ''' <summary>
    ''' Stored only through the EndFootage setter, and read back only when Loads is 0; otherwise the
    ''' end footage is always recomputed.
    ''' </summary>
    Private mEndFootage As Single
    Private mMicsPerLoad As Integer
    Private mBufferSpeed As Integer
    Private mTank As Integer
    Private mTankText As String
    Private mDirection As Direction
    ''' <summary>
    ''' Nothing marks the first row of a chain, whose start footage then depends only on direction.
    ''' </summary>
    Private mPrevious As LoadScreenMicsPerLoad
    Private mPattern As PatternMicsPerLoad
    Private mMachine As Machine
    ''' <summary>
    ''' The raw machine-type setting cast to the enum; it picks which branch the oil totals take.
    ''' </summary>
    Private mModel As MachineAndModel

    ''' <summary>
    ''' The machine type is read from settings once here, so an existing row keeps its model if the
    ''' setting changes later.
    ''' </summary>
    Public Sub New(ByVal direction As Direction, ByVal pattern As PatternMicsPerLoad)
        Me.mDirection = direction
        Me.mPattern = pattern
        mMachine = GetMachine(CInt(My.Settings.MT))
        mModel = CType(CInt(My.Settings.MT), MachineAndModel)
    End Sub

    Public Property Start As Integer
        Get
            Return mStart
        End Get
        Set(value As Integer)
            mStart = value
        End Set

    End Property

    Public Property [Stop] As Integer
        Get
            Return mStop
        End Get
        Set(value As Integer)
            mStop = value
        End Set
    End Property

    ''' <summary>
    ''' Positions below 20 read as left and positions above 20 are mirrored about 40 and read as
    ''' right; 20 has no suffix. For example, 15 gives "15L" and 25 gives "15R".
    ''' </summary>
    Public ReadOnly Property StartText() As String
        Get
            If mStart < 20 Then
                Return mStart.ToString + "L"
            ElseIf mStart > 20 Then
                Return (40 - mStart).ToString + "R"
            Else
                Return "20"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Uses the same left/right mirroring rule as StartText, applied to Stop.
    ''' </summary>
    Public ReadOnly Property StopText() As String
        Get
            If mStop < 20 Then
                Return mStop.ToString + "L"
            ElseIf mStop > 20 Then
                Return (40 - mStop).ToString + "R"
            Else
                Return "20"
            End If
        End Get
    End Property

    Public Property Loads As Integer
        Get
            Return mLoads
        End Get
        Set(value As Integer)
            mLoads = value
        End Set
    End Property

    Public Property Speed As Integer
        Get
            Return mSpeed
        End Get
        Set(value As Integer)
            mSpeed = value
        End Set
    End Property

    ''' <summary>
    ''' For a row after the first, this calls the previous row's EndFootage, which calls its own
    ''' StartFootage, and so on, so the chain must end in a row with no previous.
    ''' </summary>
    Public ReadOnly Property StartFootage As Single
        Get
            If mPrevious Is Nothing And mDirection = Direction.Forward Then Return 0.0
            If mPrevious Is Nothing Then Return mPattern.Travel
            Return mPrevious.EndFootage
        End Get
    End Property

    ''' <summary>
    ''' The computed value is rounded to one decimal. A value set here is only a fallback for a row
    ''' with zero loads.
    ''' </summary>
    Public Property EndFootage As Single
        Get
            If mDirection = Direction.Forward Then
                Return Math.Round(NewMathForward(), 1)
            Else
                Return Math.Round(NewMathReverse(), 1)
            End If
        End Get
        Set(value As Single)
            mEndFootage = value
        End Set
    End Property

    Public Property MicsPerLoad As Integer
        Get
            Return mMicsPerLoad
        End Get
        Set(value As Integer)
            mMicsPerLoad = value
        End Set
    End Property

    Public Property BufferSpeed As Integer
        Get
            Return mBufferSpeed
        End Get
        Set(value As Integer)
            mBufferSpeed = value
        End Set
    End Property

    Public Property Tank As Integer
        Get
            Return mTank
        End Get
        Set(value As Integer)
            mTank = value
        End Set
    End Property

    Public Property TankText As String
        Get
            Return mTankText
        End Get
        Set(value As String)
            mTankText = value
        End Set
    End Property

#Region "Calculated Props"
    ''' <summary>
    ''' Counts boards inclusively and multiplies by loads: Start 3, Stop 10, Loads 2 gives 8 * 2 =
    ''' 16.
    ''' </summary>
    Public ReadOnly Property Crossed As Integer
        Get
            Return (mStop - mStart + 1) * mLoads
        End Get
    End Property

    Public ReadOnly Property TotalOilMicsPerBoard As Integer
        Get
            Select Case mModel
                Case MachineAndModel.WalkerF16, MachineAndModel.WalkerF20, MachineAndModel.WalkerF21, MachineAndModel.WalkerF21A, MachineAndModel.WalkerF22, MachineAndModel.WalkerF22A, MachineAndModel.WalkerF16A, MachineAndModel.WalkerF22B, MachineAndModel.WalkerF17, MachineAndModel.WalkerF23, MachineAndModel.WalkerF23A, MachineAndModel.WalkerF40, MachineAndModel.WalkerF41, MachineAndModel.WalkerF41A, MachineAndModel.WalkerF24, MachineAndModel.WalkerF42, MachineAndModel.WalkerF25, MachineAndModel.WalkerF43, MachineAndModel.WalkerF26, MachineAndModel.WalkerF26A, MachineAndModel.WalkerF26B, MachineAndModel.WalkerF43A, MachineAndModel.WalkerF26C, MachineAndModel.WalkerF27, MachineAndModel.WalkerF44, MachineAndModel.WalkerF26D, MachineAndModel.WalkerF44A, MachineAndModel.WalkerF27A, MachineAndModel.WalkerF45, MachineAndModel.WalkerF45A, MachineAndModel.FLEXF16, MachineAndModel.FLEXF20, MachineAndModel.FLEXF21, MachineAndModel.FLEXF21A, MachineAndModel.FLEXF22, MachineAndModel.FLEXF22A, MachineAndModel.FLEXF16A, MachineAndModel.FLEXF22B, MachineAndModel.FLEXF17, MachineAndModel.FLEXF23, MachineAndModel.FLEXF23A, MachineAndModel.FLEXF40, MachineAndModel.FLEXF41, MachineAndModel.FLEXF41A, MachineAndModel.FLEXF24, MachineAndModel.FLEXF42, MachineAndModel.FLEXF25, MachineAndModel.FLEXF43, MachineAndModel.FLEXF26, MachineAndModel.FLEXF26A, MachineAndModel.FLEXF26B, MachineAndModel.FLEXF43A, MachineAndModel.FLEXF26C, MachineAndModel.FLEXF27, MachineAndModel.FLEXF44, MachineAndModel.FLEXF26D, MachineAndModel.FLEXF44A, MachineAndModel.FLEXF27A, MachineAndModel.FLEXF45, MachineAndModel.FLEXF45A
                    ' Only A or only B gives a single amount, and "A+B" doubles it. A TankText
                    ' matching none of these branches leaves the getter without a Return, so it
                    ' yields 0.
                    If mTankText.Contains("A") And Not mTankText.Contains("B") Then
                        Return mMicsPerLoad * Crossed
                    ElseIf mTankText.Contains("B") And Not mTankText.Contains("A") Then
                        Return mMicsPerLoad * Crossed
                    ElseIf mTankText.Contains("A+B") Then
                        Return mMicsPerLoad * Crossed * 2
                    End If
                ' Models not listed above count TankSelection 10 as both tanks.
                Case Else
                    If mPattern.TankSelection = 10 Then
                        Return mMicsPerLoad * Crossed * 2
                    Else
                        Return mMicsPerLoad * Crossed
                    End If
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Follows the same tank branching as TotalOilMicsPerBoard, but the per-board amount comes from
    ''' the pattern's FVPB instead of this row's MicsPerLoad.
    ''' </summary>
    Public ReadOnly Property TotalOil As Integer
        Get
            Select Case mModel
                Case MachineAndModel.WalkerF16, MachineAndModel.WalkerF20, MachineAndModel.WalkerF21, MachineAndModel.WalkerF21A, MachineAndModel.WalkerF22, MachineAndModel.WalkerF22A, MachineAndModel.WalkerF16A, MachineAndModel.WalkerF22B, MachineAndModel.WalkerF17, MachineAndModel.WalkerF23, MachineAndModel.WalkerF23A, MachineAndModel.WalkerF40, MachineAndModel.WalkerF41, MachineAndModel.WalkerF41A, MachineAndModel.WalkerF24, MachineAndModel.WalkerF42, MachineAndModel.WalkerF25, MachineAndModel.WalkerF43, MachineAndModel.WalkerF26, MachineAndModel.WalkerF26A, MachineAndModel.WalkerF26B, MachineAndModel.WalkerF43A, MachineAndModel.WalkerF26C, MachineAndModel.WalkerF27, MachineAndModel.WalkerF44, MachineAndModel.WalkerF26D, MachineAndModel.WalkerF44A, MachineAndModel.WalkerF27A, MachineAndModel.WalkerF45, MachineAndModel.WalkerF45A, MachineAndModel.FLEXF16, MachineAndModel.FLEXF20, MachineAndModel.FLEXF21, MachineAndModel.FLEXF21A, MachineAndModel.FLEXF22, MachineAndModel.FLEXF22A, MachineAndModel.FLEXF16A, MachineAndModel.FLEXF22B, MachineAndModel.FLEXF17, MachineAndModel.FLEXF23, MachineAndModel.FLEXF23A, MachineAndModel.FLEXF40, MachineAndModel.FLEXF41, MachineAndModel.FLEXF41A, MachineAndModel.FLEXF24, MachineAndModel.FLEXF42, MachineAndModel.FLEXF25, MachineAndModel.FLEXF43, MachineAndModel.FLEXF26, MachineAndModel.FLEXF26A, MachineAndModel.FLEXF26B, MachineAndModel.FLEXF43A, MachineAndModel.FLEXF26C, MachineAndModel.FLEXF27, MachineAndModel.FLEXF44, MachineAndModel.FLEXF26D, MachineAndModel.FLEXF44A, MachineAndModel.FLEXF27A, MachineAndModel.FLEXF45, MachineAndModel.FLEXF45A
                    If mTankText.Contains("A") And Not mTankText.Contains("B") Then
                        Return mPattern.FVPB * Crossed
                    ElseIf mTankText.Contains("B") And Not mTankText.Contains("A") Then
                        Return mPattern.FVPB * Crossed
                    ElseIf mTankText.Contains("A+B") Then
                        Return mPattern.FVPB * Crossed * 2
                    End If

                Case Else
                    If mPattern.TankSelection = 10 Then
                        Return mPattern.FVPB * Crossed * 2
                    Else
                        Return mPattern.FVPB * Crossed
                    End If
            End Select

        End Get
    End Property
    ' This is more or less used in load reports.
    Public ReadOnly Property TotalOilNoTankPerLoad As Integer
        Get
            ' Ignores the model and TankText and uses only TankSelection, so for the listed models
            ' it can differ from TotalOil.
            If mPattern.TankSelection = 10 Then
                Return mPattern.FVPB * Crossed * 2
            Else
                Return mPattern.FVPB * Crossed
            End If
        End Get
    End Property

    ''' <summary>
    ''' Reverse rows end below where they start, so this is negative for them.
    ''' </summary>
    Public ReadOnly Property FeetTravel As Single
        Get
            Return Decimal.Round(CDec(EndFootage - StartFootage), 1)
        End Get
    End Property

    Public Property Direction As Direction
        Get
            Return mDirection
        End Get
        Set(value As Direction)
            mDirection = value
        End Set
    End Property

    ''' <summary>
    ''' Reassigning this relinks the chain; this row's footage, and that of every later row, reads
    ''' through the link on each access.
    ''' </summary>
    Friend Property PreviousLoadScreen As LoadScreenMicsPerLoad
        Get
            Return mPrevious
        End Get
        Set(value As LoadScreenMicsPerLoad)
            mPrevious = value
        End Set
    End Property

    ''' <summary>
    ''' The distance is Speed times a step count times 17/12, truncated and treated as tenths of a
    ''' foot, then added to StartFootage.
    ''' </summary>
    Private Function NewMathForward() As Single
        ' A row with no loads skips the formula and returns whatever was stored through the
        ' setter.
        If mLoads = 0 Then Return mEndFootage
        Dim TotalForward As Single
        Dim Forward As Single
        If mPrevious Is Nothing Then
            ' The first row counts Loads - 1 steps and is capped at Travel. Speed 12 and Loads 3
            ' give truncate(12 * 2 * 17 / 12) = 34, so the end is (0 + 34) / 10 = 3.4.
            TotalForward = Decimal.Truncate(mSpeed * (mLoads - 1) * 17 / 12)
            Forward = (StartFootage * 10 + TotalForward) / 10
            If Forward > mPattern.Travel Then
                Return mPattern.Travel
            Else
                Return Forward
            End If
        Else
            ' Later rows count every load and have no cap. With a previous end of 3.4, Speed 12
            ' and Loads 2, truncate(12 * 2 * 17 / 12) = 34, so the end is (34 + 34) / 10 = 6.8.
            TotalForward = Decimal.Truncate(mSpeed * mLoads * 17 / 12)
            Forward = (StartFootage * 10 + TotalForward) / 10
            Return Forward
        End If

    End Function

    Private Function NewMathReverse() As Single
        ' Reverse rows count every load, including the first row, with the same truncated formula.
        ' StartFootage 40.0, Speed 10 and Loads 3 give 42.5, which truncates to 42, so the end is
        ' (400 - 42) / 10 = 35.8.
        Dim TotalReverse As Single = Decimal.Truncate(mSpeed * mLoads * 17 / 12)
        If mLoads = 0 Then Return mEndFootage
        Dim Backward As Single = (StartFootage * 10 - TotalReverse) / 10
        ' Any result under one foot, including a negative one, is clamped to 0.
        If Backward < 1.0 Then Return 0.0
        Return Backward

    End Function

#End Region

End Class
End Namespace
