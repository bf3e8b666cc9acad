''' <summary>
''' Maps lane machine numbers and model codes to a machine family, a display name and a
''' firmware-style version label. GetMachine classifies a raw integer by range, and the
''' MachineAndModel values share that numbering: Walker models sit in the 100s and FLEX models in
''' the 200s. So casting a model to Integer and passing it to GetMachine yields its family.
''' EnumToMachineAndModelString and EnumToMachineVersion each turn a model into text through one
''' Select Case. Each returns an empty string when the value matches no case. The remaining enums
''' and the Thoughtware constants are plain lookup values that these functions do not use.
''' </summary>
Public Module MachineFunctions

    ''' <summary>
    ''' Machine types
    ''' </summary>
    Public Enum Machine
        ''' <summary>
        ''' Returned by GetMachine for zero and for any negative number, so callers can tell an
        ''' unset or invalid lane machine from a real family.
        ''' </summary>
        None = -1
        Walker = 0
        FLEX = 1
        ' Families that some pages name; GetMachine never returns them, so those cases stay idle.
        PRO = 2
        Standard = 3
        FlexCoating = 4
        WalkerCoating = 5
    End Enum

    ''' <summary>
    ''' Return the machine Enum. Walker or FLEX
    ''' </summary>
    ''' <param name="laneMachine">Lane Machine number</param>
    ''' <returns>Machine Enum. Walker or FLEX</returns>
    Public Function GetMachine(ByVal laneMachine As Integer) As Machine
        'Return the machine type 
        If laneMachine > 0 And laneMachine < 200 Then
            ' Covers 1 through 199. For example, 150 gives Walker and 0 fails the first test. Both
            ' operands are plain integer comparisons, so the non-short-circuit And gives the same
            ' result AndAlso would.
            Return Machine.Walker
        ElseIf laneMachine >= 200 Then
            ' Any number of 200 or more lands here, including values with no MachineAndModel
            ' member such as 500. Every FLEX model (200–234) therefore classifies as FLEX.
            Return Machine.FLEX
        Else
            ' Reached only for 0 and negative numbers, because every positive value is caught by
            ' one of the two branches above.
            Return Machine.None
        End If
    End Function

    ''' <summary>
    ''' Enum of all the machines
    ''' </summary>
    Public Enum MachineAndModel
        ''' <summary>
        ''' Walker models run from 100 to 134, and no member uses 104. Each FLEX model uses its
        ''' Walker counterpart's value plus 100, so FLEXF23A is 215 for WalkerF23A's 115. Changing a
        ''' number breaks that pairing and can move the model to another GetMachine range.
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
        ''' <summary>
        ''' Declared out of numeric order (126 appears before 123). Casts and Select Case compare
        ''' the assigned values, not declaration position, so line order here has no effect.
        ''' </summary>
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
        ''' <summary>
        ''' The FLEX block mirrors the Walker block value for value with 100 added, and no member
        ''' uses 204. Any new model should keep the same offset so GetMachine and the paired version
        ''' cases stay consistent.
        ''' </summary>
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
    ''' Sets the machine and model based on the machine enum
    ''' </summary>
    ''' <param name="machine">A machine enum</param>
    ''' <returns>A string of the machine and model</returns>
    Public Function EnumToMachineAndModelString(ByVal machine As MachineAndModel) As String
        'Find the machine from machine enum
        Dim model As String = ""
        ' Has one case per member, 34 Walker and 34 FLEX. Walker models get a "Flex Walker "
        ' prefix and FLEX models get "Flex ", so 113 yields "Flex Walker F17" and 213 yields "Flex
        ' F17". A new enum member needs its own case here or it falls through to the empty result.
        Select Case machine
            Case MachineAndModel.WalkerF14 : model = "Flex Walker F14"
            Case MachineAndModel.FLEXF14 : model = "Flex F14"
            Case MachineAndModel.WalkerF15 : model = "Flex Walker F15"
            Case MachineAndModel.WalkerF15A : model = "Flex Walker F15A"
            Case MachineAndModel.FLEXF15 : model = "Flex F15"
            Case MachineAndModel.FLEXF15A : model = "Flex F15A"
            Case MachineAndModel.WalkerF16 : model = "Flex Walker F16"
            Case MachineAndModel.WalkerF17 : model = "Flex Walker F17"
            Case MachineAndModel.WalkerF16A : model = "Flex Walker F16A"
            Case MachineAndModel.FLEXF16 : model = "Flex F16"
            Case MachineAndModel.FLEXF17 : model = "Flex F17"
            Case MachineAndModel.FLEXF16A : model = "Flex F16A"
            Case MachineAndModel.WalkerF20 : model = "Flex Walker F20"
            Case MachineAndModel.FLEXF20 : model = "Flex F20"
            Case MachineAndModel.WalkerF21 : model = "Flex Walker F21"
            Case MachineAndModel.FLEXF21 : model = "Flex F21"
            Case MachineAndModel.WalkerF21A : model = "Flex Walker F21A"
            Case MachineAndModel.FLEXF21A : model = "Flex F21A"
            Case MachineAndModel.WalkerF15C : model = "Flex Walker F15C"
            Case MachineAndModel.FLEXF15C : model = "Flex F15C"
            Case MachineAndModel.WalkerF22 : model = "Flex Walker F22"
            Case MachineAndModel.FLEXF22 : model = "Flex F22"
            Case MachineAndModel.WalkerF22A : model = "Flex Walker F22A"
            Case MachineAndModel.FLEXF22A : model = "Flex F22A"
            Case MachineAndModel.WalkerF22B : model = "Flex Walker F22B"
            Case MachineAndModel.WalkerF23 : model = "Flex Walker F23"
            Case MachineAndModel.WalkerF24 : model = "Flex Walker F24"
            Case MachineAndModel.WalkerF25 : model = "Flex Walker F25"
            Case MachineAndModel.WalkerF26 : model = "Flex Walker F26"
            Case MachineAndModel.WalkerF26A : model = "Flex Walker F26A"
            Case MachineAndModel.WalkerF26B : model = "Flex Walker F26B"
            Case MachineAndModel.WalkerF26C : model = "Flex Walker F26C"
            Case MachineAndModel.WalkerF26D : model = "Flex Walker F26D"
            Case MachineAndModel.WalkerF27 : model = "Flex Walker F27"
            Case MachineAndModel.WalkerF27A : model = "Flex Walker F27A"
            Case MachineAndModel.WalkerF23A : model = "Flex Walker F23A"
            Case MachineAndModel.WalkerF40 : model = "Flex Walker F40"
            Case MachineAndModel.WalkerF41 : model = "Flex Walker F41"
            Case MachineAndModel.WalkerF41A : model = "Flex Walker F41A"
            Case MachineAndModel.WalkerF42 : model = "Flex Walker F42"
            Case MachineAndModel.WalkerF43 : model = "Flex Walker F43"
            Case MachineAndModel.WalkerF43A : model = "Flex Walker F43A"
            Case MachineAndModel.WalkerF44 : model = "Flex Walker F44"
            Case MachineAndModel.WalkerF44A : model = "Flex Walker F44A"
            Case MachineAndModel.WalkerF45 : model = "Flex Walker F45"
            Case MachineAndModel.WalkerF45A : model = "Flex Walker F45A"
            Case MachineAndModel.FLEXF22B : model = "Flex F22B"
            Case MachineAndModel.FLEXF23 : model = "Flex F23"
            Case MachineAndModel.FLEXF24 : model = "Flex F24"
            Case MachineAndModel.FLEXF25 : model = "Flex F25"
            Case MachineAndModel.FLEXF26 : model = "Flex F26"
            Case MachineAndModel.FLEXF26A : model = "Flex F26A"
            Case MachineAndModel.FLEXF26B : model = "Flex F26B"
            Case MachineAndModel.FLEXF26C : model = "Flex F26C"
            Case MachineAndModel.FLEXF26D : model = "Flex F26D"
            Case MachineAndModel.FLEXF27 : model = "Flex F27"
            Case MachineAndModel.FLEXF27A : model = "Flex F27A"
            Case MachineAndModel.FLEXF23A : model = "Flex F23A"
            Case MachineAndModel.FLEXF40 : model = "Flex F40"
            Case MachineAndModel.FLEXF41 : model = "Flex F41"
            Case MachineAndModel.FLEXF41A : model = "Flex F41A"
            Case MachineAndModel.FLEXF42 : model = "Flex F42"
            Case MachineAndModel.FLEXF43 : model = "Flex F43"
            Case MachineAndModel.FLEXF43A : model = "Flex F43A"
            Case MachineAndModel.FLEXF44 : model = "Flex F44"
            Case MachineAndModel.FLEXF44A : model = "Flex F44A"
            Case MachineAndModel.FLEXF45 : model = "Flex F45"
            Case MachineAndModel.FLEXF45A : model = "Flex F45A"
        End Select
        ' Empty only when the input matches no case, for example an integer such as 104 cast to
        ' MachineAndModel.
        Return model
    End Function

    ''' <summary>
    ''' Sets the machine version based on the machine enum
    ''' </summary>
    ''' <param name="machine">A machine enum</param>
    ''' <returns>A string of the machine version</returns>
    Public Function EnumToMachineVersion(ByVal machine As MachineAndModel) As String
        'Find the machine from machine enum
        Dim version As String = ""
        ' Each case lists the Walker and FLEX members of one model together, so the label depends
        ' only on the model and not the family. Both 115 and 215 give "F 2.3A". Every label is six
        ' characters, and labels without a letter suffix are padded with a trailing space, as in
        ' "F 1.4 ".
        Select Case machine
            Case MachineAndModel.WalkerF14, MachineAndModel.FLEXF14 : version = "F 1.4 "
            Case MachineAndModel.WalkerF15, MachineAndModel.FLEXF15 : version = "F 1.5 "
            Case MachineAndModel.WalkerF15A, MachineAndModel.FLEXF15A : version = "F 1.5A"
            Case MachineAndModel.WalkerF16, MachineAndModel.FLEXF16 : version = "F 1.6 "
            Case MachineAndModel.WalkerF17, MachineAndModel.FLEXF17 : version = "F 1.7 "
            Case MachineAndModel.WalkerF16A, MachineAndModel.FLEXF16A : version = "F 1.6A"
            Case MachineAndModel.WalkerF20, MachineAndModel.FLEXF20 : version = "F 2.0 "
            Case MachineAndModel.WalkerF21, MachineAndModel.FLEXF21 : version = "F 2.1 "
            Case MachineAndModel.WalkerF21A, MachineAndModel.FLEXF21A : version = "F 2.1A"
            Case MachineAndModel.WalkerF15C, MachineAndModel.FLEXF15C : version = "F 1.5C"
            Case MachineAndModel.WalkerF22, MachineAndModel.FLEXF22 : version = "F 2.2 "
            Case MachineAndModel.WalkerF22A, MachineAndModel.FLEXF22A : version = "F 2.2A"
            Case MachineAndModel.WalkerF22B, MachineAndModel.FLEXF22B : version = "F 2.2B"
            Case MachineAndModel.WalkerF23, MachineAndModel.FLEXF23 : version = "F 2.3 "
            Case MachineAndModel.WalkerF24, MachineAndModel.FLEXF24 : version = "F 2.4 "
            Case MachineAndModel.WalkerF25, MachineAndModel.FLEXF25 : version = "F 2.5 "
            Case MachineAndModel.WalkerF26, MachineAndModel.FLEXF26 : version = "F 2.6 "
            Case MachineAndModel.WalkerF26A, MachineAndModel.FLEXF26A : version = "F 2.6A"
            Case MachineAndModel.WalkerF26B, MachineAndModel.FLEXF26B : version = "F 2.6B"
            Case MachineAndModel.WalkerF26C, MachineAndModel.FLEXF26C : version = "F 2.6C"
            Case MachineAndModel.WalkerF26D, MachineAndModel.FLEXF26D : version = "F 2.6D"
            Case MachineAndModel.WalkerF27, MachineAndModel.FLEXF27 : version = "F 2.7 "
            Case MachineAndModel.WalkerF27A, MachineAndModel.FLEXF27A : version = "F 2.7A"
            Case MachineAndModel.WalkerF23A, MachineAndModel.FLEXF23A : version = "F 2.3A"
            Case MachineAndModel.WalkerF40, MachineAndModel.FLEXF40 : version = "F 4.0 "
            Case MachineAndModel.WalkerF41, MachineAndModel.FLEXF41 : version = "F 4.1 "
            Case MachineAndModel.WalkerF41A, MachineAndModel.FLEXF41A : version = "F 4.1A"
            Case MachineAndModel.WalkerF42, MachineAndModel.FLEXF42 : version = "F 4.2 "
            Case MachineAndModel.WalkerF43, MachineAndModel.FLEXF43 : version = "F 4.3 "
            Case MachineAndModel.WalkerF43A, MachineAndModel.FLEXF43A : version = "F 4.3A"
            Case MachineAndModel.WalkerF44, MachineAndModel.FLEXF44 : version = "F 4.4 "
            Case MachineAndModel.WalkerF44A, MachineAndModel.FLEXF44A : version = "F 4.4A"
            Case MachineAndModel.WalkerF45, MachineAndModel.FLEXF45 : version = "F 4.5 "
            Case MachineAndModel.WalkerF45A, MachineAndModel.FLEXF45A : version = "F 4.5A"
        End Select
        ' Empty when the value has no case, just as in EnumToMachineAndModelString. Callers
        ' comparing labels would see "" rather than an exception.
        Return version
    End Function


    ''' <summary>
    ''' A, B and AB take the implicit values 0, 1 and 2. Lube continues that sequence at 3, and Pump
    ''' is 4.
    ''' </summary>
    Public Enum TankEnum
        A
        B
        AB
        ' Named by PatternMicsPerLoad's oil totals; no load screen uses them (tanks are 0-2).
        Lube = 3
        Pump = 4
    End Enum

    ''' <summary>
    ''' Holds version labels as string constants. Their padding is not uniform: F14 is "F 1.4"
    ''' without a trailing space while F40 is "F 4.0 " with one. So a constant equals
    ''' EnumToMachineVersion's six-character label only where the padding agrees. F40 equals the
    ''' FLEXF40 label, but F14 differs from "F 1.4 ".
    ''' </summary>
    Public Structure Thoughtware
        Public Const F14 As String = "F 1.4"
        Public Const F15 As String = "F 1.5 "
        Public Const F15A As String = "F 1.5A"
        Public Const F16 As String = "F 1.6"
        Public Const F16A As String = "F 1.6A"
        Public Const F20 As String = "F 2.0"
        Public Const F21 As String = "F 2.1"
        Public Const F21A As String = "F 2.1A"
        Public Const F15C As String = "F 1.5C"
        Public Const F22 As String = "F 2.2"
        Public Const F22A As String = "F 2.2A"
        Public Const F22B As String = "F 2.2B"
        Public Const F23 As String = "F 2.3"
        Public Const F24 As String = "F 2.4"
        Public Const F23A As String = "F 2.3A"
        Public Const F40 As String = "F 4.0 "
        Public Const F41 As String = "F 4.1 "
        Public Const F41A As String = "F 4.1A"
        Public Const F42 As String = "F 4.2 "
        Public Const F25 As String = "F 2.5"
        Public Const F43 As String = "F 4.3 "
        Public Const F26 As String = "F 2.6"
        Public Const F26A As String = "F 2.6A"
        Public Const F26B As String = "F 2.6B"
        Public Const F26C As String = "F 2.6C"
        Public Const F27 As String = "F 2.7"
        Public Const F44 As String = "F 4.4"
    End Structure


    ''' <summary>
    ''' This is an enum used to code for being either a tank or the buffer/speed
    ''' </summary>
    Public Enum TankOrBufferSpeedDM
        ''' <summary>
        ''' Tank takes the implicit value 0 and BufferSpeed takes 1.
        ''' </summary>
        Tank
        BufferSpeed
    End Enum

    ''' <summary>
    ''' Forward takes the implicit value 0 and Reverse takes 1.
    ''' </summary>
    Public Enum Direction
        Forward
        Reverse
    End Enum

End Module
