''' <summary>
''' Gathers shared machine helpers: enums that number the two machine families, their models, the
''' running direction and the tank choices, plus functions that turn those numbers into display text
''' or sort them into a family. GetMachine sorts a raw integer code into Walker or FLEX by its
''' range. EnumToMachineAndModelString turns a MachineAndModel value into a label. FeetToCounts
''' scales a length and passes the result to ReturnWholeNumberFromDecimal, which does the
''' truncation. SelectedCulture and Lang are public module fields, so every caller in the program
''' reads and writes the same values.
''' </summary>
Public Module MachineFunctions
    ''' <summary>
    ''' Set by the PatternLoadScreensMicsPerLoad constructor. Every new instance overwrites it.
    ''' </summary>
    Public SelectedCulture As Globalization.CultureInfo
    Public Lang As String = ""

    ''' <summary>
    ''' Walker and FLEX take the implicit values 0 and 1, and GetMachine returns None for codes it
    ''' cannot place.
    ''' </summary>
    Public Enum Machine
        None = -1
        Walker
        FLEX
    End Enum

    ''' <summary>
    ''' Walker codes lie in 100 to 130 and FLEX codes in 200 to 230. Declaration order does not
    ''' follow value order, for example F43A = 126 sits before F26 = 123.
    ''' </summary>
    Public Enum MachineAndModel
        ''' <summary>
        ''' Each FLEX code equals the Walker code of the same model plus 100, for example WalkerF26
        ''' = 123 and FLEXF26 = 223. The values 104 and 204 are not assigned, and the highest codes
        ''' are 134 and 234.
        ''' </summary>
        WalkerF14 = 100
        WalkerF15 = 101
        WalkerF15A = 102
        WalkerF16 = 103
        WalkerF20 = 105
        WalkerF21 = 106
        WalkerF21A = 107
        WalkerF15C = 108
        WalkerF22 = 109
        WalkerF22A = 110
        WalkerF16A = 111
        WalkerF22B = 112
        WalkerF17 = 113
        WalkerF23 = 114
        WalkerF23A = 115
        WalkerF40 = 116
        WalkerF41 = 117
        WalkerF41A = 118
        WalkerF24 = 119
        WalkerF42 = 120
        WalkerF25 = 121
        WalkerF43 = 122
        WalkerF43A = 126
        WalkerF26 = 123
        WalkerF26A = 124
        WalkerF26B = 125
        WalkerF26C = 127
        WalkerF27 = 128
        WalkerF44 = 129
        WalkerF26D = 130
        WalkerF44A = 131
        WalkerF27A = 132
        WalkerF45 = 133
        WalkerF45A = 134
        FLEXF14 = 200
        FLEXF15 = 201
        FLEXF15A = 202
        FLEXF16 = 203
        FLEXF20 = 205
        FLEXF21 = 206
        FLEXF21A = 207
        FLEXF15C = 208
        FLEXF22 = 209
        FLEXF22A = 210
        FLEXF16A = 211
        FLEXF22B = 212
        FLEXF17 = 213
        FLEXF23 = 214
        FLEXF23A = 215
        FLEXF40 = 216
        FLEXF41 = 217
        FLEXF41A = 218
        FLEXF24 = 219
        ''' <summary>
        ''' F25 = 221 is declared before F42 = 220 here, the reverse of the Walker order, but both
        ''' values still equal their Walker codes plus 100.
        ''' </summary>
        FLEXF25 = 221
        FLEXF42 = 220
        FLEXF43 = 222
        FLEXF43A = 226
        FLEXF26 = 223
        FLEXF26A = 224
        FLEXF26B = 225
        FLEXF26C = 227
        FLEXF27 = 228
        FLEXF44 = 229
        FLEXF26D = 230
        FLEXF44A = 231
        FLEXF27A = 232
        FLEXF45 = 233
        FLEXF45A = 234
    End Enum

    ''' <summary>
    ''' Walker models are shown with the "Flex Walker" prefix. A value not listed returns "".
    ''' </summary>
    Public Function EnumToMachineAndModelString(ByVal machine As MachineAndModel) As String
        ' temp starts empty and is returned unchanged when no Case matches.
        Dim temp As String = ""
        ' The cases are grouped by family and model name rather than by numeric order. F44A, F27A,
        ' F45 and F45A of either family (131 to 134 and 231 to 234) have no case, so they come
        ' back with the initial value.
        Select Case machine
            Case MachineAndModel.FLEXF14
                temp = "Flex F14"
            Case MachineAndModel.FLEXF15
                temp = "Flex F15"
            Case MachineAndModel.FLEXF15A
                temp = "Flex F15A"
            Case MachineAndModel.FLEXF16
                temp = "Flex F16"
            Case MachineAndModel.FLEXF17
                temp = "Flex F17"
            Case MachineAndModel.FLEXF16A
                temp = "Flex F16A"
            Case MachineAndModel.FLEXF20
                temp = "Flex F20"
            Case MachineAndModel.FLEXF21
                temp = "Flex F21"
            Case MachineAndModel.FLEXF21A
                temp = "Flex F21A"
            Case MachineAndModel.FLEXF15C
                temp = "Flex F15C"
            Case MachineAndModel.FLEXF22
                temp = "Flex F22"
            Case MachineAndModel.FLEXF22A
                temp = "Flex F22A"
            Case MachineAndModel.FLEXF22B
                temp = "Flex F22B"
            Case MachineAndModel.FLEXF23
                temp = "Flex F23"
            Case MachineAndModel.FLEXF23A
                temp = "Flex F23A"
            Case MachineAndModel.FLEXF24
                temp = "Flex F24"
            Case MachineAndModel.FLEXF25
                temp = "Flex F25"
            Case MachineAndModel.FLEXF26
                temp = "Flex F26"
            Case MachineAndModel.FLEXF26A
                temp = "Flex F26A"
            Case MachineAndModel.FLEXF26B
                temp = "Flex F26B"
            Case MachineAndModel.FLEXF26C
                temp = "Flex F26C"
            Case MachineAndModel.FLEXF26D
                temp = "Flex F26D"
            Case MachineAndModel.FLEXF27
                temp = "Flex F27"
            Case MachineAndModel.FLEXF40
                temp = "Flex F40"
            Case MachineAndModel.FLEXF41
                temp = "Flex F41"
            Case MachineAndModel.FLEXF41A
                temp = "Flex F41A"
            Case MachineAndModel.FLEXF42
                temp = "Flex F42"
            Case MachineAndModel.FLEXF43
                temp = "Flex F43"
            Case MachineAndModel.FLEXF43A
                temp = "Flex F43A"
            Case MachineAndModel.FLEXF44
                temp = "Flex F44"
            Case MachineAndModel.WalkerF14
                temp = "Flex Walker F14"
            Case MachineAndModel.WalkerF15
                temp = "Flex Walker F15"
            Case MachineAndModel.WalkerF15A
                temp = "Flex Walker F15A"
            Case MachineAndModel.WalkerF16
                temp = "Flex Walker F16"
            Case MachineAndModel.WalkerF17
                temp = "Flex Walker F17"
            Case MachineAndModel.WalkerF16A
                temp = "Flex Walker F16A"
            Case MachineAndModel.WalkerF20
                temp = "Flex Walker F20"
            Case MachineAndModel.WalkerF21
                temp = "Flex Walker F21"
            Case MachineAndModel.WalkerF21A
                temp = "Flex Walker F21A"
            Case MachineAndModel.WalkerF15C
                temp = "Flex Walker F15C"
            Case MachineAndModel.WalkerF22
                temp = "Flex Walker F22"
            Case MachineAndModel.WalkerF22A
                temp = "Flex Walker F22A"
            Case MachineAndModel.WalkerF22B
                temp = "Flex Walker F22B"
            Case MachineAndModel.WalkerF23
                temp = "Flex Walker F23"
            Case MachineAndModel.WalkerF23A
                temp = "Flex Walker F23A"
            Case MachineAndModel.WalkerF24
                temp = "Flex Walker F24"
            Case MachineAndModel.WalkerF25
                temp = "Flex Walker F25"
            Case MachineAndModel.WalkerF26
                temp = "Flex Walker F26"
            Case MachineAndModel.WalkerF26A
                temp = "Flex Walker F26A"
            Case MachineAndModel.WalkerF26B
                temp = "Flex Walker F26B"
            Case MachineAndModel.WalkerF26C
                temp = "Flex Walker F26C"
            Case MachineAndModel.WalkerF26D
                temp = "Flex Walker F26D"
            Case MachineAndModel.WalkerF27
                temp = "Flex Walker F27"
            Case MachineAndModel.WalkerF40
                temp = "Flex Walker F40"
            Case MachineAndModel.WalkerF41
                temp = "Flex Walker F41"
            Case MachineAndModel.WalkerF41A
                temp = "Flex Walker F41A"
            Case MachineAndModel.WalkerF42
                temp = "Flex Walker F42"
            Case MachineAndModel.WalkerF43
                temp = "Flex Walker F43"
            Case MachineAndModel.WalkerF43A
                temp = "Flex Walker F43A"
            Case MachineAndModel.WalkerF44
                temp = "Flex Walker F44"
        End Select
        Return temp
    End Function

    Public Enum Direction
        Forward
        Reverse
    End Enum

    Public Enum TankOrBufferSpeedDM
        Tank
        BufferSpeed
    End Enum

    ''' <summary>
    ''' TankEnum takes A = 0, B = 1 and AB = 2 implicitly, and GetTankText compares a plain Integer
    ''' against these, so reordering the members changes which text a stored number produces.
    ''' </summary>
    Public Enum TankEnum
        A
        B
        AB
    End Enum

    ''' <summary>
    ''' Multiplies by 11.9 and drops the fraction. For example, 40 feet gives 476, and 45 feet gives
    ''' 535.5, which becomes 535.
    ''' </summary>
    Public Function FeetToCounts(ByVal Feet As Integer) As Integer
        ' Feet * 119 is Integer arithmetic, so a Feet value above 18,046,081 exceeds the Integer
        ' range in the product. The / operator then gives a Double, such as 535.5 for 45 feet,
        ' which is converted to Decimal for the call. A negative length such as -45 gives -535.5
        ' and ends as -535.
        Return ReturnWholeNumberFromDecimal(((Feet * 119) / 10))
    End Function

    ''' <summary>
    ''' Keeps only the digits before "." and so truncates toward zero, for example 535.5 gives 535
    ''' and -2.7 gives -2. The number is formatted with the invariant culture, so "." is always
    ''' the decimal separator.
    ''' </summary>
    Public Function ReturnWholeNumberFromDecimal(ByVal number As Decimal) As Integer
        'this routine will get rid of truncation that rounds in VB.NET, Lops decimals above
        Dim temp As String
        ' Decimal.ToString with no format uses fixed-point notation and never an exponent, so the
        ' text before "." holds the full integer part, including any minus sign.
        temp = number.ToString(Globalization.CultureInfo.InvariantCulture)
        ' A whole number such as 476 has no ".", so Split returns one element and sp(0) is the
        ' whole text. -0.5 gives "-0", which parses to 0.
        Dim sp As String() = temp.ToString().Split(New Char() {"."c})
        ' CDec parses with the current culture, but sp(0) holds only a sign and digits, so the
        ' culture makes no difference here.
        Dim num As Decimal = CDec(sp(0))
        ' num is already whole, so the conversion does not round, but a value beyond the Int32
        ' range throws OverflowException.
        Return Convert.ToInt32(num)
    End Function

    ''' <summary>
    ''' 0, 1 and 2 map to "A", "B" and "A+B". Any other value returns Nothing.
    ''' </summary>
    Public Function GetTankText(ByVal Tank As Integer) As String
        Select Case Tank
            Case TankEnum.A
                Return "A"
            Case TankEnum.B
                Return "B"
            Case TankEnum.AB
                Return "A+B"
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Only adds 0.05 and does not round by itself. For example, 3.96 gives about 4.01.
    ''' </summary>
    Public Function RoundUp(ByVal num As Single) As Single
        ' 0.05 is a Double literal, so the sum is computed as Double and narrowed back to Single
        ' on return, and the result is only close to the exact decimal sum.
        Return num + 0.05
    End Function

    ''' <summary>
    ''' Codes 1 through 199 count as Walker, codes 200 and above count as FLEX, and 0 or negative codes
    ''' give None.
    ''' </summary>
    Public Function GetMachine(ByVal laneMachine As Integer) As Machine
        ' And evaluates both tests, which changes nothing here because neither has side effects.
        ' The test looks only at the range, so every Walker code of MachineAndModel, and also an
        ' undefined code such as 104 or 150, gives Walker; 199 is the last Walker value.
        If laneMachine > 0 And laneMachine < 200 Then
            Return Machine.Walker
        ElseIf laneMachine >= 200 Then
            Return Machine.FLEX
        Else
            ' Reached only for 0 and negative codes.
            Return Machine.None
        End If
    End Function
End Module
