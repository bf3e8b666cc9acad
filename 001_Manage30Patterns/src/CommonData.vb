''' <summary>
''' What ReadWrite shares with its callers: the interface it implements and the word arrays its write
''' chain sends. The program keeps its own CommonData module with the same arrays for its pattern page.
''' </summary>
Public Module CommonData

    ''' <summary>
    ''' A connection that reads and writes whole pattern slots and reports each step by event.
    ''' </summary>
    Public Interface MachinePatternConnectionTC
        Event GotPattern(ByVal Slot As Integer)
        Event GotPatternDataset(ByVal data As System.Data.DataSet)
        Event PatternSent(ByVal Slot As Integer)
        Event PatternTimedOut(ByVal Message As String, ByVal Type As PatternTimeoutType)
        Event GotError(ByVal Message As String)

        Enum PatternTimeoutType
            Read
            Write
        End Enum
    End Interface

    ''' <summary>
    ''' VB bounds are upper indexes, so (59) holds 60 items, (29) holds 30 and (14) holds 15. The
    ''' front and rear arrays of 15 each match a combined array of 30.
    ''' </summary>
    Public TankA_Volume, TankB_Volume As String
    Public StartStop(59) As Integer
    Public FStartStop(29), RStartStop(29), FLoads(14), RLoads(14), Loads(29) As Integer
    Public FMicsPerLoad(14), RMicsPerLoad(14), MicsPerLoad(29), BufferSpeed(29) As Integer
    Public FBufferSpeed(14), RBufferSpeed(14), Tank(29), FTank(14), RTank(14) As Integer
    Public FSpeeds(14), RSpeeds(14), Speeds(29), FEndFootage(14), REndFootage(14) As Integer
    Public EndFootage(29) As Integer

End Module

''' <summary>
''' Copies of the program's Common.StringToHex and Common.HexToInteger, which a library can't reach.
''' </summary>
Friend Module Common

    ''' <summary>
    ''' Hex adds no leading zero, so a character code below &amp;H10 yields a single digit. Each "A"
    ''' gives "41".
    ''' </summary>
    Public Function StringToHex(ByVal Data As String) As String
        Dim hPer As String = ""
        Dim hexData As String = ""
        While Data.Length > 0
            'getting a single character in the string
            hPer = Hex(Asc(Data.Substring(0, 1).ToString))
            'trimming the original string by removing the first character
            Data = Data.Substring(1, Data.Length - 1)
            hexData = hexData & hPer
        End While
        Return hexData
    End Function

    Public Function HexToInteger(ByVal HexVal As String) As Integer
        ' Only the first four hex digits are kept. For example, "1A2B3C" becomes "1A2B", which
        ' converts to 6699.
        While HexVal.Length > 4
            HexVal = HexVal.Remove(HexVal.Length - 1, 1)
        End While
        Return "&H" & HexVal

    End Function

End Module
