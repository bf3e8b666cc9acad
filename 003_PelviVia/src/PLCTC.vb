' Sends command frames to a PLC over a serial port and turns its replies into events. Each frame
' is built as ASCII text, then CheckSum appends a two-digit XOR checksum, "*" and a carriage
' return, and the frame is written to the port. The read and write methods set mAction, clear
' mMessage and start a 10-second timer, and the DataReceived handler collects bytes up to "*" and
' a carriage return and passes them to ProcessReading or ProcessWriting according to mAction.
' Those raise ReadDone or WriteDone, set mAction back to None, and then raise AfterReadDone or
' AfterWriteDone; if no reply comes, the timer clears the state and raises ReadError or
' WriteError. Reply data is cut from fixed positions and split into four-character words, each
' decoded as a decimal integer and as text.
Imports System.Timers
Imports System.IO.Ports.SerialPort
Imports System.Threading

Public Class PLCTC

    ''' <summary>
    ''' Carries the raw reply and two decodings of its data words: values from HexToValues and text
    ''' from HextoChar, one entry per four-character word.
    ''' </summary>
    Public Event ReadDone(ByVal type As MemoryType, ByVal Initial As String, ByVal message As String, ByVal values() As Int32, ByVal stringValue() As String)
    Public Event WriteDone(ByVal message As String, ByVal responseCode As String)
    ''' <summary>
    ''' Raised after mAction is back at None, so a handler may start the next request from here
    ''' without getting ReadError.
    ''' </summary>
    Public Event AfterReadDone(ByVal type As MemoryType, ByVal Initial As String)
    Public Event AfterWriteDone(ByVal type As MemoryType, ByVal Initial As String)
    Public Event WriteError(ByVal type As MemoryType, ByVal Initial As String)
    Public Event ReadError(ByVal type As MemoryType, ByVal Initial As String)
    Public Event ThoughtwareReadDone(ByVal type As MemoryType, ByVal Initial As String, ByVal message As String, ByVal values() As Int32, ByVal stringValue() As String)

    ''' <summary>
    ''' Opens the port before returning, so a new instance can take requests at once; failures from
    ''' MultiPort or Open are not caught here.
    ''' </summary>
    Public Sub New(ByVal portName As String, ByVal PortStatus As Integer)
        If SerialPort IsNot Nothing Then
            ClosePort()
        End If
        SerialPort = Nothing

        SerialPort = New MultiPort(portName, PortStatus)
        mDisposed = False
        mAction = CurrentAction.None
        ' The time in milliseconds that a request may wait for its reply before mTimeOut_Elapsed
        ' raises ReadError or WriteError.
        mTimeOut.Interval = 10000
        mMachine = MachineFunctions.GetMachine(CInt(My.Settings.MT))
        mModel = CType(CInt(My.Settings.MT), MachineFunctions.MachineAndModel)
        If SerialPort.IsOpen Then
            SerialPort.Close()
        End If

        SerialPort.Open()
    End Sub
    Public Enum MemoryType
        DM
        AR
        IR
        HR
        ClockRead
    End Enum
    ''' <summary>
    ''' Only one request can be pending at a time; every public read and write path checks or sets
    ''' this state.
    ''' </summary>
    Private Enum CurrentAction
        Reading
        Writing
        None
        ReadingThoughtware
    End Enum
    Public Delegate Sub DoProcessReadings(ByVal msg As String)


    ''' <summary>
    ''' WithEvents ties DataReceived and ErrorReceived on this port to the handlers at the end of
    ''' the class.
    ''' </summary>
    Private WithEvents SerialPort As MultiPort
    Private mCommPort As Integer
    ''' <summary>
    ''' Holds the reply being built; ProcessWriting appends to it across several DataReceived calls,
    ''' so each request clears it first.
    ''' </summary>
    Private mMessage As String
    ''' <summary>
    ''' The memory type passed to ReadDone and to the timeout events; ReadWriteClock, WriteHR and
    ''' the port-setting writes do not set it, so those carry the previous request's type.
    ''' </summary>
    Private mCType As MemoryType
    Private mAction As CurrentAction
    ''' <summary>
    ''' The start address as padded hex text, for example "0064"; it is reported back in the events
    ''' instead of the caller's Initial.
    ''' </summary>
    Private mInitial As String
    Private mType As MemoryType
    ''' <summary>
    ''' No SynchronizingObject is set on this timer, so Elapsed runs on a thread-pool thread and the
    ''' error events are raised from there.
    ''' </summary>
    Private WithEvents mTimeOut As New System.Timers.Timer

    Private mDisposed As Boolean
    Private Response As String
    ''' <summary>
    ''' Invoked directly from the DataReceived handler, so ProcessReading runs on the same thread as
    ''' that handler.
    ''' </summary>
    Private ProcessReadingsNow As DoProcessReadings = New DoProcessReadings(AddressOf ProcessReading)
    Private StartTime As Double
    Private ResponseTime As Double

    Private mMemory(32766) As String
    Private mEndCode As String = ""
    Private mMachine As MachineFunctions.Machine
    Private mModel As MachineFunctions.MachineAndModel
    ''' <summary>
    ''' While True, the DataReceived handler reads nothing and leaves incoming bytes in the port
    ''' buffer.
    ''' </summary>
    Private mReadingThoughtware As Boolean = False


    Public Sub ClosePort()
        If SerialPort.IsOpen Then
            SerialPort.Close()
        End If
    End Sub

    ''' <summary>
    ''' Skips the first 35 characters and the last 4 (the checksum, "*" and the carriage return),
    ''' then reads each four-character group as a decimal number. A 47-character reply gives 8 data
    ''' characters and so two values; "0012" becomes 12, and a group such as "00A0" that is not
    ''' decimal text becomes 0. A reply shorter than 39 characters makes Mid fail, and the
    ''' one-element array holding 0 is returned.
    ''' </summary>
    Private Function HexToValues(ByVal response As String) As Int32()
        Dim values() As Int32 = New Int32(0) {}
        Try
            Dim length As Integer = 0
            Dim dataResponse As String = ""
            Dim sarr As String
            Dim iLargest As Integer = -1
            length = Len(response)
            ' Mid counts from 1, so start 36 is index 35; the length leaves off the 4 trailing
            ' characters.
            dataResponse = Mid(response, 36, length - 39)
            For var As Integer = 0 To Len(dataResponse) - 1 Step 4
                ' A data length that is not a multiple of 4 makes Substring fail here; the outer
                ' Catch then returns the words collected so far.
                sarr = dataResponse.Substring(var, 4)
                iLargest += 1
                ReDim Preserve values(iLargest)
                Try
                    values(iLargest) = CInt(sarr)
                Catch ex As Exception
                    values(iLargest) = 0
                End Try
            Next
            Return values
        Catch ex As Exception
            Return values  'this gets called when other stuff crashes, 
            '                         so exceptions can land in here
        End Try
    End Function


    ''' <summary>
    ''' Uses the same slicing as HexToValues, but each four-character group goes through
    ''' HexToString, so it yields one string per word.
    ''' </summary>
    Private Function HextoChar(ByVal response As String) As String()
        Dim values() As String = New String(0) {}
        Dim length As Integer = 0
        Dim dataResponse As String = ""
        Dim sarr As String
        Dim iLargest As Integer = -1
        Try
            length = Len(response)
            dataResponse = Mid(response, 36, length - 39)
            For var As Integer = 0 To Len(dataResponse) - 1 Step 4
                sarr = dataResponse.Substring(var, 4)
                iLargest += 1
                ReDim Preserve values(iLargest)
                Try
                    values(iLargest) = HexToString(sarr)
                Catch ex As Exception
                    values(iLargest) = ""
                End Try
            Next
            Return values
        Catch ex As Exception
            ' When a group fails partway, the slot last filled is blanked before the array is
            ' returned.
            If iLargest >= 0 Then
                values(iLargest) = ""
            End If
        End Try
        Return values
    End Function
    ''' <summary>
    ''' Reads Data two hex digits at a time and turns each pair into one character. An odd-length
    ''' input, or a pair that is not valid hex, makes the conversion fail, and the whole result
    ''' becomes "00".
    ''' </summary>
    Public Function HexToString(ByVal Data As String) As String
        Try
            Dim C As String = ""
            Dim D As String = ""
            While (Data.Length > 0)
                C = Convert.ToChar(Convert.ToUInt32(Data.Substring(0, 2), 16)).ToString()
                ' A NUL character is the padding of a name and is left out, so "4100" gives "A".
                If C <> vbNullChar Then D += C
                Data = Data.Substring(2, Data.Length - 2)
            End While
            Return D
        Catch
            Return "00"
        End Try
    End Function

    Private Function CheckSum(ByVal Data As String) As String
        Dim cs As Integer
        Dim i As Integer
        Dim j As Integer
        Dim stmpCS As String = ""
        cs = 0
        Try
            j = Len(Data)
            For i = 1 To j
                cs = cs Xor Asc(Mid(Data, i, 1))
            Next
            stmpCS = Hex(cs)
            Select Case Len(stmpCS)
                Case 1
                    Return (Data & "0" & stmpCS & "*" & vbCr)
                Case 2
                    Return (Data & stmpCS & "*" & vbCr)
            End Select
        Catch
            Return ""
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Stops the timer first, so a timeout cannot also raise ReadError for a reply that has
    ''' arrived.
    ''' </summary>
    Private Sub ProcessReading(ByVal message As String)
        Try
            mTimeOut.Enabled = False
            mMessage = message
        Catch ex As Exception
        End Try
        ' The four characters at positions 32 to 35 sit just before the data that HexToValues and
        ' HextoChar read from position 36.
        mEndCode = Mid(mMessage, 32, 4)
        If mEndCode <> "0000" Then
            Console.WriteLine("EndCode:   " + mEndCode)
        End If

        Console.WriteLine("EndCode:  " + mEndCode)
        RaiseEvent ReadDone(mCType, mInitial, mMessage, HexToValues(mMessage), HextoChar(mMessage))
        ' Reset before AfterReadDone, so handlers of that event can issue the next Read without it
        ' being turned away as busy.
        mAction = CurrentAction.None
        RaiseEvent AfterReadDone(mType, mInitial)

    End Sub

    ''' <summary>
    ''' Adds each piece of the reply to mMessage and keeps the timer running, so a short first piece
    ''' leads either to a later piece or to the timeout.
    ''' </summary>
    Private Sub ProcessWriting(ByVal message As String)
        '        @00WD130000101400120009000A*[CR]
        'Piston 1 Strokes: 20
        'Piston 1 Retracts: 30
        'Piston 2 Strokes: 10
        'Piston 2 Retracts: 12
        'Servo positions: Up: 9, Down: 10
        '@00WD1302Cr, *00WD1302C2001E000A000C001500284F*[CR]
        'Monitor 302, Preload Stop Time 0.1 Seconds, Preload Ball Seat Seal time 2.0 Seconds, Preload Stop Pressure 30 BAR, Preload Fast Time 1.2 Seconds, Preload Fast Fwd position 2.1INCHES, Stroke Time 4 Seconds, Preload servo pressure 40 bar
        mEndCode = ""
        Try
            '   'The first response from the PLC is the echoback and app ACK.  Don't imediantly terminate the timeout timer.
            mTimeOut.Enabled = True
            mMessage += message
        Catch ex As Exception
            Throw ex
        End Try
        mEndCode = Mid(mMessage, 32, 4)
        ' The response code is the two characters at index 5 and 6 of the accumulated message.
        ' Until they have come, the write waits for more of the reply, or for the timeout.
        If mMessage.Length < 7 Then Exit Sub
        RaiseEvent WriteDone(mMessage, mMessage.Substring(5, 2))

        ' Reset before AfterWriteDone so its handlers can start another request; the timer
        ' restarted after it finds mAction None when it fires and does nothing but stop.
        mAction = CurrentAction.None
        RaiseEvent AfterWriteDone(mType, mInitial)
        mTimeOut.Enabled = True
    End Sub

    ''' <summary>
    ''' A ClockReadOrWrite of 0 sends a read frame and 1 sends a write frame with DateString
    ''' appended. Any other value leaves the frame empty, so only "00*" and a carriage return are
    ''' sent and mAction keeps its old value. No busy check is made, and mType, mCType and mInitial
    ''' keep their previous values.
    ''' </summary>
    Public Sub ReadWriteClock(ByVal ClockReadOrWrite As Integer, ByVal DateString As String)
        'read the clock first, then format a string to write the clock
        Dim str As String = ""
        Select Case ClockReadOrWrite
            Case 0
                str &= "@00FA0800002000000000000000701"
                mAction = CurrentAction.Reading
            Case 1
                str &= "@00FA0800002000000000000000702" + DateString
                mAction = CurrentAction.Writing
        End Select
        str = CheckSum(str)
        Console.WriteLine(str)
        mMessage = "" '   'So old data doesn't hang around to get processed later.
        mTimeOut.Enabled = True
        StartTime = Microsoft.VisualBasic.Timer()

        SerialPort.Write(str)
    End Sub

    ''' <summary>
    ''' Converts Initial from decimal text with Hex and pads it to four digits, and pads the hex
    ''' length to six. For Initial "100" and length 2 this gives "0064" and "000002", appended to
    ''' the DM prefix before the checksum. ClockRead matches no Case, so its frame starts with the
    ''' address.
    ''' </summary>
    Public Sub Read(ByVal type As MemoryType, ByVal Initial As String, ByVal length As Int32)
        Try
            Dim initialHex As String = Hex(Initial)
            Dim lengthHex As String = Hex(length)

            Dim str As String = ""
            ' Returns at once while another request is pending; ReadError here reports the
            ' caller's Initial, not the padded hex.
            If mAction <> CurrentAction.None Then
                '       'Return the error in case the program is reading data before it releases sockets from last read.
                RaiseEvent ReadError(type, Initial)
                Exit Sub
            End If
            '@00RR00050001]
            '@00FA080000200000000000000010182
            Select Case type
                Case MemoryType.DM
                    str = str & "@00FA080000200000000000000010182"
                Case MemoryType.AR
                    str = str & ("@00RJ")
                Case MemoryType.HR
                    str = str & ("@00RH")
                Case MemoryType.IR
                    str = str & ("@00RR")
            End Select
            mType = type
            mInitial = initialHex
            Dim strLength As String = lengthHex
            ' Addresses of four or more hex digits are kept whole; shorter ones are padded on the
            ' left with zeros.
            Select Case Len(mInitial)
                Case 0
                    mInitial = "0000"
                Case 1
                    mInitial = "000" & mInitial
                Case 2
                    mInitial = "00" & mInitial
                Case 3
                    mInitial = "0" & mInitial
                Case Else
                    mInitial = mInitial
            End Select
            While (strLength.Length < 6)
                strLength = strLength.Insert(0, "0")
            End While
            mCType = type
            str = CheckSum(str & mInitial & strLength)
            mMessage = ""
            ' Set before the frame is written, so a reply that arrives at once is routed to
            ' ProcessReading.
            mAction = CurrentAction.Reading
            mTimeOut.Enabled = True

            StartTime = Microsoft.VisualBasic.Timer


            SerialPort.Write(str)
        Catch ex As Exception

            ' If the failure comes after mAction is set, mAction stays Reading and the timer,
            ' already running, raises ReadError again after 10 seconds.
            MsgBox("Connection Failed, Check Settings and Try Again")
            RaiseEvent ReadError(MemoryType.DM, Initial)
        End Try

    End Sub
    ''' <summary>
    ''' Works like Read, but Initial is used as given rather than converted with Hex, so "1A"
    ''' becomes "001A"; its DM prefix differs from the one in Read.
    ''' </summary>
    Public Sub ReadPortSetting(ByVal type As MemoryType, ByVal Initial As String, ByVal length As Int32)
        Try
            Dim initialHex As String = Initial
            Dim lengthHex As String = Hex(length)

            Dim str As String = ""
            If mAction <> CurrentAction.None Then
                '       'Return the error in case the program is reading data before it releases sockets from last read.
                RaiseEvent ReadError(type, Initial)
                Exit Sub
            End If
            '@00RR00050001]
            '@00FA080000200000000000000010182
            Select Case type
                Case MemoryType.DM
                    str = str & "@00FA08000030000000000000202018010"
                Case MemoryType.AR
                    str = str & ("@00RJ")
                Case MemoryType.HR
                    str = str & ("@00RH")
                Case MemoryType.IR
                    str = str & ("@00RR")
            End Select
            mType = type
            mInitial = initialHex
            Dim strLength As String = lengthHex
            Select Case Len(mInitial)
                Case 0
                    mInitial = "0000"
                Case 1
                    mInitial = "000" & mInitial
                Case 2
                    mInitial = "00" & mInitial
                Case 3
                    mInitial = "0" & mInitial
                Case Else
                    mInitial = mInitial
            End Select
            While (strLength.Length < 6)
                strLength = strLength.Insert(0, "0")
            End While
            mCType = type
            str = CheckSum(str & mInitial & strLength)
            mMessage = ""
            mAction = CurrentAction.Reading
            mTimeOut.Enabled = True

            StartTime = Microsoft.VisualBasic.Timer


            SerialPort.Write(str)
        Catch ex As Exception

            MsgBox("Connection Failed, Check Settings and Try Again")
            RaiseEvent ReadError(MemoryType.DM, Initial)
        End Try

    End Sub


    ''' <summary>
    ''' Sends one fixed frame; type and Initial are used only for WriteError when busy, and Length
    ''' and Values are not sent. mType and mInitial are not updated, so AfterWriteDone reports those
    ''' of the previous request.
    ''' </summary>
    Public Sub WritePortSettingBlue(ByVal type As MemoryType, ByVal Initial As String, ByVal Length As Int32, ByVal Values() As Int32)
        Dim str As String = Nothing
        If mAction <> CurrentAction.None Then
            RaiseEvent WriteError(type, Initial)
            Exit Sub
        End If
        str = str & ("@00FA0800003000000000000020202801000A0000" & _
            "2800E000A")

        str = CheckSum(str)
        mMessage = ""
        mAction = CurrentAction.Writing
        mTimeOut.Enabled = True
        ' The 10 ms pause comes after the timer is started and before the frame is written.
        Thread.Sleep(10)
        SerialPort.Write(str)
    End Sub
    ''' <summary>
    ''' Same flow as WritePortSettingBlue with a different fixed frame; the parameters reach only
    ''' WriteError.
    ''' </summary>
    Public Sub WritePortSettingStandard(ByVal type As MemoryType, ByVal Initial As String, ByVal Length As Int32, ByVal Values() As Int32)
        Dim str As String = Nothing
        If mAction <> CurrentAction.None Then
            RaiseEvent WriteError(type, Initial)
            Exit Sub
        End If
        str = str & ("@00FA0800003000000000000020202801000A000028000000A")

        str = CheckSum(str)
        mMessage = ""
        mAction = CurrentAction.Writing
        mTimeOut.Enabled = True
        Thread.Sleep(10)
        SerialPort.Write(str)
    End Sub

    ''' <summary>
    ''' Makes no busy check, so it replaces any pending request's state. Length goes into the frame
    ''' as the word count, while the data part holds one word per element of Values. For Initial
    ''' "16", Length 2 and Values {60, 12345}, the frame gets "0010", "000002" and "00609999".
    ''' </summary>
    Public Sub Write(ByVal type As MemoryType, ByVal Initial As String, ByVal Length As Int32, ByVal Values() As Int32)
        '    @00WD1001000560]
        '    'Write to 16-bit memory
        '    'Data area: DM
        '    'Writing start address: 0010
        '    'Write number in words: 0005
        '    'Write data: 0060(0)
        '    'Initial = DM Starting point Length = number of Data units
        Dim initialHex As String = Hex(Initial)
        Dim lengthHex As String = Hex(Length)

        Dim str As String = Nothing
        Dim strLength As String = Nothing
        Dim strArray() As String
        Dim strDataValues As String = Nothing

        Select Case type
            Case MemoryType.DM
                str = str & "@00FA080000200000000000000010282"
            Case MemoryType.AR
                str = str & ("@00WJ")
            Case MemoryType.HR
                str = str & ("@00WH")
            Case MemoryType.IR
                str = str & ("@00WR")
        End Select
        mType = type
        mInitial = initialHex
        strLength = lengthHex

        Select Case Len(mInitial)
            Case 0
                mInitial = "0000"
            Case 1
                mInitial = "000" & mInitial
            Case 2
                mInitial = "00" & mInitial
            Case 3
                mInitial = "0" & mInitial
            Case Else
                mInitial = mInitial
        End Select
        While (strLength.Length < 6)
            strLength = strLength.Insert(0, "0")
        End While
        ReDim strArray(Values.GetUpperBound(0))
        For i As Integer = 0 To Values.GetUpperBound(0)
            ' Clamping writes back into the caller's array, so the caller sees 9999 or 0 in place
            ' of out-of-range values afterwards.
            If Values(i) > 9999 Then
                Values(i) = 9999
            End If
            If Values(i) < 0 Then
                Values(i) = 0
            End If

            ' Each value is written as four decimal digits, so 60 becomes "0060".
            strArray(i) = Values(i).ToString
            While strArray(i).Length < 4
                strArray(i) = strArray(i).Insert(0, "0")
            End While
            strDataValues += strArray(i)
        Next
        str = CheckSum(str & mInitial & strLength & strDataValues)        'CheckSum returns @00FA08000020080000100001282DC6003100260[CR]
        Console.WriteLine(str)
        mCType = type
        mMessage = ""
        mAction = CurrentAction.Writing
        mTimeOut.Enabled = True
        Thread.Sleep(10)
        SerialPort.Write(str)
    End Sub
    ''' <summary>
    ''' Starts from a fixed HR frame and adds the padded address, length and clamped values in the
    ''' same way as Write. It makes no busy check and does not set mType or mCType.
    ''' </summary>
    Public Sub WriteHR(ByVal Initial As String, ByVal Length As Int32, ByVal Values() As Int32)
        'Write to 16-bit memory
        'Data area: HR Memory
        'Writing start address: 0010
        'Write number in words: 0005
        'Write data: 0060(0)
        'Initial = DM Starting point Length = number of Data 16 bits
        Dim initialHex As String = Hex(Initial)
        Dim lengthHex As String = Hex(Length)

        Dim str As String = Nothing
        Dim strLength As String = Nothing
        Dim strArray() As String
        Dim strDataValues As String = Nothing

        str = ("@00WH08000028000020" + ("1C80001030000"))
        mInitial = initialHex
        strLength = lengthHex

        Select Case Len(mInitial)
            Case 0
                mInitial = "0000"
            Case 1
                mInitial = "000" & mInitial
            Case 2
                mInitial = "00" & mInitial
            Case 3
                mInitial = "0" & mInitial
            Case Else
                mInitial = mInitial
        End Select
        While (strLength.Length < 6)
            strLength = strLength.Insert(0, "0")
        End While
        ReDim strArray(Values.GetUpperBound(0))
        For i As Integer = 0 To Values.GetUpperBound(0)
            If Values(i) > 9999 Then
                Values(i) = 9999
            End If
            If Values(i) < 0 Then
                Values(i) = 0
            End If
            strArray(i) = Values(i).ToString
            While strArray(i).Length < 4
                strArray(i) = strArray(i).Insert(0, "0")
            End While
            strDataValues += strArray(i)
        Next
        str = CheckSum(str & mInitial & strLength & strDataValues)        'CheckSum returns @00FA08000020080000100001282DC6003100260[CR]
        Console.WriteLine(str)
        mMessage = ""
        mAction = CurrentAction.Writing
        mTimeOut.Enabled = True
        Thread.Sleep(10)
        SerialPort.Write(str)
    End Sub

    ''' <summary>
    ''' Like Write, but with a busy check, and each string is sent as it is, left-padded with zeros
    ''' to four characters. "41" becomes "0041", while a string longer than four characters is sent
    ''' whole.
    ''' </summary>
    Public Sub WriteStringInHex(ByVal type As MemoryType, ByVal Initial As String, ByVal Length As Int32, ByVal Values() As String)
        '    @00WD1001000560]
        '    'Write to 16-bit memory
        '    'Data area: DM
        '    'Writing start address: 0010
        '    'Write number in words: 0005
        '    'Write data: 0060(0)
        '    'Initial = DM Starting point Length = number of Data units
        Dim initialHex As String = Hex(Initial)
        Dim lengthHex As String = Hex(Length)

        Dim str As String = Nothing
        Dim strLength As String = Nothing
        Dim strArray() As String
        Dim strDataValues As String = Nothing

        If mAction <> CurrentAction.None Then
            '       'Return the error in case the program is writing data before it releases sockets from last write.
            RaiseEvent WriteError(type, Initial)
            Exit Sub
        End If
        Select Case type
            Case MemoryType.DM
                str = str & "@00FA080000200000000000000010282"
            Case MemoryType.AR
                str = str & ("@00WJ")
            Case MemoryType.HR
                str = str & ("@00WH")
            Case MemoryType.IR
                str = str & ("@00WR")
        End Select
        mType = type
        mInitial = initialHex
        strLength = lengthHex

        Select Case Len(mInitial)
            Case 0
                mInitial = "0000"
            Case 1
                mInitial = "000" & mInitial
            Case 2
                mInitial = "00" & mInitial
            Case 3
                mInitial = "0" & mInitial
            Case Else
                mInitial = mInitial
        End Select
        While (strLength.Length < 6)
            strLength = strLength.Insert(0, "0")
        End While
        ReDim strArray(Values.GetUpperBound(0))
        For i As Integer = 0 To Values.GetUpperBound(0)
            strArray(i) = Values(i)
            While strArray(i).Length < 4
                strArray(i) = strArray(i).Insert(0, "0")
            End While
            strDataValues += strArray(i)
        Next
        str = CheckSum(str & mInitial & strLength & strDataValues)        'CheckSum returns @00FA08000020080000100001282DC6003100260[CR]
        mCType = type
        mMessage = ""
        mAction = CurrentAction.Writing
        mTimeOut.Enabled = True
        Thread.Sleep(10)
        SerialPort.Write(str)
    End Sub


    ''' <summary>
    ''' Reads byte by byte until "*" and a carriage return have arrived, then routes the text by
    ''' mAction. When neither a read nor a write is pending, nothing is read and the buffered bytes
    ''' are discarded.
    ''' </summary>
    Private Sub SerialPort_DataReceived() Handles SerialPort.DataReceived
        If mReadingThoughtware Then
            'The Thoughtware worker should handle this
        Else
            Dim str As String = ""
            Try
                SerialPort.BytesToRead()

                ' Bytes are read while a read or a write is pending.
                If (mAction = CurrentAction.Reading OrElse mAction = CurrentAction.Writing) AndAlso SerialPort.BytesToRead() > 0 Then
                    ' The loop waits inside this handler until the terminator arrives, so one call
                    ' gathers a whole frame.
                    While InStr(str, "*" & vbCr) = 0
                        str = str & Chr(SerialPort.ReadByte())
                    End While
                End If
            Catch ex As Exception
                ' A failure while reading always reports DM and "Error" and skips routing, so
                ' mAction stays set until the timeout clears it.
                RaiseEvent ReadError(MemoryType.DM, "Error")
                Exit Sub
            End Try
            Select Case mAction
                Case CurrentAction.Reading
                    ProcessReadingsNow(str)
                Case CurrentAction.Writing
                    ProcessWriting(str)
            End Select

            ' Any bytes after the terminator are dropped, so they cannot be taken as the start of
            ' the next reply.
            Try
                If SerialPort.BytesToRead > 0 Then
                    SerialPort.DiscardInBuffer()
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows the error text from MultiPort in a message box and changes no request state.
    ''' </summary>
    Private Sub SerialPort_ErrorReceived(ByVal e As String) Handles SerialPort.ErrorReceived
        MsgBox(e)
    End Sub

    ''' <summary>
    ''' Stops the timer so it fires only once per request. A pending read or write is then cleared
    ''' and reported with the stored mCType and mInitial, and when mAction is None nothing is
    ''' raised.
    ''' </summary>
    Private Sub mTimeOut_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles mTimeOut.Elapsed
        mTimeOut.Enabled = False
        Select Case mAction
            Case CurrentAction.Reading
                mAction = CurrentAction.None
                mMessage = ""
                RaiseEvent ReadError(mCType, mInitial)
                Exit Select
            Case CurrentAction.Writing
                mAction = CurrentAction.None
                mMessage = ""
                RaiseEvent WriteError(mCType, mInitial)
                Exit Select
        End Select
    End Sub
End Class
