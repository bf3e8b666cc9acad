' Drives a request-and-reply exchange with a device over a MultiPort serial link, one command at a
' time. Read, ReadPortSetting, Write and WriteStringInHex build an ASCII frame from a command
' prefix, a 4-digit address, a 6-digit hex length and any data. WritePortSettingBlue and
' WritePortSettingStandard send fixed frames instead. Every frame is sealed by CheckSum with an
' XOR byte and a "*" CR terminator; the sender then marks mAction busy, starts the 10 s mTimeOut
' and writes to the port. SerialPort_DataReceived collects the reply up to "*" CR and routes it by
' mAction to ProcessReading or ProcessWriting, which raise the done events and set mAction back to
' None. A command started while mAction is not None gets ReadError or WriteError instead, and
' mTimeOut_Elapsed frees an operation whose reply never arrives.
Option Strict Off
Option Explicit On
Imports System.Threading

Public Class PLCTC
    Private WithEvents SerialPort As MultiPort
    Private mCommPort As Integer
    Private mMessage As String
    ''--Extra Members
    Private mCType As MemoryType
    ''' <summary>
    ''' Gate for the one-command-at-a-time rule: a new command is accepted only while this is None.
    ''' It is set to Reading or Writing just before a frame is sent, and set back to None by
    ''' ProcessReading, ProcessWriting or mTimeOut_Elapsed.
    ''' </summary>
    Private mAction As CurrentAction
    ''' <summary>
    ''' Padded hex address of the last command, at least 4 characters; it is passed back in
    ''' ReadDone, AfterReadDone, AfterWriteDone and the timeout errors.
    ''' </summary>
    Private mInitial As String
    Private mType As MemoryType
    ''' <summary>
    ''' Fires once, 10000 ms after it is enabled, to end an operation that got no full reply. It has
    ''' no SynchronizingObject, so Elapsed runs on a thread-pool thread rather than on the caller's
    ''' thread.
    ''' </summary>
    Private WithEvents mTimeOut As New System.Timers.Timer
    Private mDisposed As Boolean
    Private Response As String
    ''' <summary>
    ''' Read replies go through this delegate, which is invoked synchronously from
    ''' SerialPort_DataReceived.
    ''' </summary>
    Private ProcessReadingsNow As New DoProcessReadings(AddressOf ProcessReading)
    ''' <summary>
    ''' Seconds since midnight from DateAndTime.Timer, stored when a read is sent.
    ''' </summary>
    Private StartTime As Double
    Private ResponseTime As Double
    Private mMemory(32766) As String
    Private mEndCode As String = ""
    Private mMachine As MachineFunctions.Machine
    Private mModel As MachineFunctions.MachineAndModel
#Region "Enums"
    ''' <summary>
    ''' Picks the command prefix in the read and write methods. ClockRead has no case there, so a
    ''' ClockRead frame holds only the address, the length and the checksum.
    ''' </summary>
    Public Enum MemoryType
        DM
        AR
        IR
        HR
        ClockRead
    End Enum

    Private Enum CurrentAction
        Reading
        Writing
        None
        ReadingThoughtware
    End Enum
#End Region

#Region "Delegates"
    Public Delegate Sub ReadDoneEventHandler(ByVal type As MemoryType, ByVal Initial As String, ByVal message As String, ByVal values() As Integer, ByVal stringValue() As String)
    Public Delegate Sub WriteDoneEventHandler(ByVal message As String, ByVal responseCode As String)
    Public Delegate Sub AfterReadDoneEventHandler(ByVal type As MemoryType, ByVal Initial As String)
    Public Delegate Sub AfterWriteDoneEventHandler(ByVal type As MemoryType, ByVal Initial As String)
    Public Delegate Sub WriteErrorEventHandler(ByVal type As MemoryType, ByVal Initial As String)
    Public Delegate Sub ReadErrorEventHandler(ByVal type As MemoryType, ByVal Initial As String)
    Public Delegate Sub ThoughtwareReadDoneEventHandler(ByVal type As MemoryType, ByVal Initial As String, ByVal message As String, ByVal values() As Integer, ByVal stringValue() As String)
    Public Delegate Sub DoProcessReadings(ByVal msg As String)
#End Region

#Region "Events"
    Public Event ReadDone As ReadDoneEventHandler
    Public Event WriteDone As WriteDoneEventHandler
    Public Event AfterReadDone As AfterReadDoneEventHandler
    Public Event AfterWriteDone As AfterWriteDoneEventHandler
    Public Event WriteError As WriteErrorEventHandler
    Public Event ReadError As ReadErrorEventHandler
    Public Event ThoughtwareReadDone As ThoughtwareReadDoneEventHandler
#End Region

#Region "Constructor"
    Public Sub New()
        ' Uses port "1" with status 0 when the caller gives no port.
        Me.New("1", 0)
    End Sub

    Public Sub New(ByVal portName As String, ByVal PortStatus As Integer)
        If Not SerialPort Is Nothing Then
            ClosePort()
        End If
        SerialPort = Nothing
        ' A new instance never has a port yet, so the ClosePort branch above does nothing during
        ' construction.
        SerialPort = New MultiPort(portName, PortStatus)
        mDisposed = False
        mAction = CurrentAction.None
        ' 10 s is the whole reply window for any command.
        mTimeOut.Interval = 10000
        mMachine = MachineFunctions.GetMachine(My.Settings.MT)
        mModel = CType(My.Settings.MT, MachineFunctions.MachineAndModel)
        ' Closed first so that Open is not called on a port that is already open.
        If SerialPort.IsOpen Then SerialPort.Close()
        SerialPort.Open()
    End Sub
#End Region

#Region "Extra Methods"
    Public Sub ClosePort()
        If SerialPort.IsOpen Then

            SerialPort.Close()
        End If
    End Sub
    'this function converts groups of 4 digits of the response to integer values
    Private Function HexToValues(ByVal response As String) As Integer()
        Dim length As Integer = 0
        Dim responseValues As String = ""
        Dim val As String
        Dim intValues(0) As Integer
        Dim index As Integer = -1
        Dim ex As Exception
        Try
            length = Len(response)
            ' Skips the first 35 characters and drops the last 4, which are the two checksum
            ' digits, "*" and CR that end every reply. A reply shorter than 39 characters makes
            ' Mid throw, and the catch returns the single-element array {0}.
            responseValues = Mid(response, 36, length - 39)
            ' If fewer than 4 characters are left at the end, Substring throws and the outer catch
            ' returns the values parsed so far.
            For i = 0 To Len(responseValues) - 1 Step 4
                val = responseValues.Substring(i, 4)
                index = index + 1
                ReDim Preserve intValues(index)
                Try
                    ' CInt parses the group as decimal text, so "0123" gives 123. A group it
                    ' cannot parse gives 0 rather than stopping the loop.
                    intValues(index) = CInt(val)
                Catch ex
                    intValues(index) = 0
                End Try
            Next
            HexToValues = intValues
        Catch ex
            HexToValues = intValues
        End Try
    End Function

    'this function converts Hexadecimal values to characters
    Private Function HextoChar(ByVal response As String) As String()
        Dim charArr(0) As String
        Dim length As Integer = 0
        Dim responseValues As String = ""
        Dim val As String
        Dim index As Integer = -1
        Try
            length = Len(response) 'length of message response
            'get the message after the HR0000
            responseValues = Mid(response, 36, length - 39)
            'get 4 values from the response, starting at index 0 up to lenth of read values
            For i = 0 To Len(responseValues) - 1 Step 4
                val = responseValues.Substring(i, 4)
                index = index + 1
                ReDim Preserve charArr(index)
                Try
                    charArr(index) = HexToString(val)
                Catch ex As Exception
                    charArr(index) = ""
                End Try
            Next
            HextoChar = charArr
        Catch ex As Exception
            ' A failure partway through leaves the entry being built blank and keeps the ones
            ' before it.
            If index >= 0 Then charArr(index) = ""
            HextoChar = charArr
        End Try
    End Function

#Region "Hex to String"
    Public Function HexToString(ByVal Data As String) As String
        Try
            Dim dataConverted As String = ""
            Dim result As String = ""
            While Data.Length > 0
                ' Takes two hex digits at a time and converts them to one character code: "41"
                ' gives 65, which is "A". An odd-length input throws on its last digit, so the
                ' whole call returns "00".
                dataConverted = Convert.ToChar(Convert.ToUInt32(Data.Substring(0, 2), 16)).ToString()
                result += dataConverted
                Data = Data.Substring(2, Data.Length - 2)
            End While
            Return result
        Catch ex As Exception
            Return "00"
        End Try
    End Function
#End Region
    'this function computes the check sum of a string
    Private Function CheckSum(ByVal Data As String) As String
        Dim length As Integer
        Dim I As Integer
        Dim checkSumValue As Integer
        Dim CheckSum2 As String
        Dim sData As String
        checkSumValue = 0
        sData = ""

        Try
            length = Len(Data)

            For I = 1 To length
                ' XORs the character codes of the whole frame. For "@0", 0x40 Xor 0x30 gives 0x70.
                checkSumValue = checkSumValue Xor Asc(Mid(Data, I, 1))
            Next

            CheckSum2 = Hex(checkSumValue)
            ' Pads the checksum to two hex digits, so a value of 0xA becomes "0A". For any other
            ' length sData stays "" and the frame sent is empty.
            Select Case Len(CheckSum2)
                Case 2
                    sData = Data & CheckSum2 & "*" & vbCr
                Case 1
                    sData = Data & "0" & CheckSum2 & "*" & vbCr
            End Select
            CheckSum = sData

        Catch
            CheckSum = ""
        End Try
    End Function

#End Region

#Region "Methods and Functions"
    Private Sub ProcessReading(ByVal message As String)
        Try
            ' The reply has arrived, so the timer must not later raise a ReadError for this read.
            mTimeOut.Enabled = False
            mMessage = message
        Catch ex As Exception
        End Try
        ' Handlers of ReadDone run while mAction is still Reading, so a Read started from inside
        ' ReadDone is refused with ReadError. Starting it from AfterReadDone works, because
        ' mAction is None by then.
        RaiseEvent ReadDone(mCType, mInitial, mMessage, HexToValues(mMessage), HextoChar(mMessage))
        mAction = CurrentAction.None
        RaiseEvent AfterReadDone(mType, mInitial)
    End Sub


#Region "ProcessWriting"
    'set of processing instructions for writing
    Private Sub ProcessWriting(ByVal message As String)
        ' Pieces of a reply are appended to mMessage, which the sending method cleared.
        mEndCode = ""
        Try
            mTimeOut.Enabled = True
            mMessage += message
        Catch ex As Exception
            Throw ex
        End Try

        ' The response code is the 6th and 7th characters. Until they have come, the write waits
        ' for more of the reply, or for the timeout.
        If mMessage.Length < 7 Then Exit Sub
        RaiseEvent WriteDone(mMessage, mMessage.Substring(5, 2))  'Response code

        ' Characters 32 to 35 of the reply are logged when they differ from "0000".
        mEndCode = Mid(mMessage, 32, 4)
        If mEndCode <> "0000" Then
            Console.WriteLine("EndCode:  " + mEndCode)
        End If

        ' Cleared before AfterWriteDone so its handlers can start the next command.
        mAction = CurrentAction.None
        RaiseEvent AfterWriteDone(mType, mInitial)
        ' The timer is left running. When it fires, mAction is None, so Elapsed only switches it
        ' off; a later Read or Write stops and restarts it to get a full 10 s.
        mTimeOut.Enabled = True
    End Sub
#End Region
#Region "Read"
    'this function implements a method read values from a memory buffer
    Public Sub Read(ByVal type As MemoryType, ByVal Initial As String, ByVal length As Integer)
        Try
            ' Hex converts a numeric Initial: "100" gives "64", and a non-numeric string throws
            ' into the catch below.
            Dim init As String = Hex(Initial)
            Dim lenHex As String = Hex(length)
            Dim cmd As String = ""
            ' Busy: the current operation is kept, and only the caller is told.
            If mAction <> CurrentAction.None Then
                RaiseEvent ReadError(type, Initial)
                Return
            End If

            'build the command according to the given memory type
            Select Case type

                Case MemoryType.DM
                    cmd += "@00FA080000200000000000000010182"
                Case MemoryType.AR
                    cmd += "@00RJ"
                Case MemoryType.HR
                    cmd += "@00RH"
                Case MemoryType.IR
                    cmd += "@00RR"
            End Select
            mType = type
            mInitial = init
            Dim Len2 As String = lenHex
            'build the content of the command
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
            'augment the chain of the command
            While Len2.Length < 6
                Len2 = Len2.Insert(0, "0")
            End While
            mCType = type
            cmd = CheckSum(cmd + mInitial + Len2)
            mMessage = ""
            mAction = CurrentAction.Reading
            ' Stopped first so the 10 s start again: a write leaves the timer running.
            mTimeOut.Enabled = False
            mTimeOut.Enabled = True
            StartTime = DateAndTime.Timer
            'write to the serial port
            SerialPort.Write(cmd)
        Catch ex As Exception
            MsgBox("Connection Failed, Check Settings and Try Again")
            ' Always reports DM, whatever type was asked for. If the exception comes from
            ' SerialPort.Write, mAction is already Reading and stays so until the timeout clears
            ' it.
            RaiseEvent ReadError(MemoryType.DM, Initial)
        End Try
    End Sub

#End Region
#Region "Massage To ReadPortSetting"
    ''' <summary>
    ''' Works like Read with its own DM prefix, but Initial is used as given rather than converted
    ''' to hex before padding. The timer is only enabled, not stopped first.
    ''' </summary>
    Public Sub ReadPortSetting(ByVal type As MemoryType, ByVal Initial As String, ByVal length As Integer)
        Try
            Dim init As String = Initial
            Dim lenHex As String = Hex(length)
            Dim cmd As String = ""
            If mAction <> CurrentAction.None Then
                RaiseEvent ReadError(type, Initial)
                Return
            End If

            'build the command according to the given memory type
            Select Case type

                Case MemoryType.DM
                    cmd += "@00FA08000030000000000000202018010"
                Case MemoryType.AR
                    cmd += "@00RJ"
                Case MemoryType.HR
                    cmd += "@00RH"
                Case MemoryType.IR
                    cmd += "@00RR"
            End Select
            mType = type
            mInitial = init
            Dim Len2 As String = lenHex
            'build the content of the command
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
            'augment the chain of the command
            While Len2.Length < 6
                Len2 = Len2.Insert(0, "0")
            End While
            mCType = type
            cmd = CheckSum(cmd + mInitial + Len2)
            mMessage = ""
            mAction = CurrentAction.Reading
            mTimeOut.Enabled = True
            StartTime = DateAndTime.Timer
            'write to the serial port
            SerialPort.Write(cmd)
        Catch ex As Exception
            MsgBox("Connection Failed, Check Settings and Try Again")
            RaiseEvent ReadError(MemoryType.DM, Initial)
        End Try
    End Sub
#End Region

#Region "Massage To WritePortSettingBlue"
    ''' <summary>
    ''' type, Initial, Length and Values are used only for the busy check and its WriteError; the
    ''' frame is fixed. mType, mInitial and mCType keep their earlier values, so the later
    ''' AfterWriteDone or timeout WriteError reports those.
    ''' </summary>
    Public Sub WritePortSettingBlue(ByVal type As MemoryType, ByVal Initial As String, ByVal Length As Integer, ByVal Values() As Integer)
        Dim Data As String = Nothing
        If mAction <> CurrentAction.None Then
            RaiseEvent WriteError(type, Initial)
            Return
        End If

        Data += "@00FA0800003000000000000020202801000A00002800E000A"

        Data = CheckSum(Data)

        mMessage = ""
        mAction = CurrentAction.Writing
        mTimeOut.Enabled = True
        ' A 10 ms pause before the frame goes out, as in the other write methods.
        Thread.Sleep(10)
        SerialPort.Write(Data)

    End Sub
#End Region

#Region "Massage To WritePortSetting Standard"
    ''' <summary>
    ''' Same as WritePortSettingBlue, but sends its own fixed frame.
    ''' </summary>
    Public Sub WritePortSettingStandard(ByVal type As MemoryType, ByVal Initial As String, ByVal Length As Integer, ByVal Values() As Integer)
        Dim Data As String = Nothing
        If mAction <> CurrentAction.None Then
            RaiseEvent WriteError(type, Initial)
            Return
        End If

        Data += "@00FA0800003000000000000020202801000A000028000000A"

        Data = CheckSum(Data)

        mMessage = ""
        mAction = CurrentAction.Writing
        mTimeOut.Enabled = True
        Thread.Sleep(10)
        SerialPort.Write(Data)

    End Sub
#End Region

#Region "Write"

    Public Sub Write(ByVal type As MemoryType, ByVal Initial As String, ByVal Length As Integer, ByVal Values() As Integer)
        ' Runs before the busy check and outside any Try, so a non-numeric Initial throws to the
        ' caller.
        Dim init As String = Hex(Initial)
        Dim lenHex As String = Hex(Length)
        Dim cmd As String = Nothing
        Dim len2 As String = Nothing
        Dim val(), allValues As String
        Dim index As Integer
        If mAction <> CurrentAction.None Then
            RaiseEvent WriteError(type, Initial)
            Return
        End If
        Select Case type

            Case MemoryType.DM
                cmd += "@00FA080000200000000000000010282"
            Case MemoryType.AR
                cmd += "@00WJ"
            Case MemoryType.HR
                cmd += "@00WH"
            Case MemoryType.IR
                cmd += "@00WR"

        End Select
        mType = type
        mInitial = init

        len2 = lenHex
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
        While len2.Length < 6
            len2 = len2.Insert(0, "0")
        End While

        ' An empty Values array leaves allValues as Nothing, so only the header is sent. A Nothing
        ' array throws.
        ReDim val(Values.GetUpperBound(0))

        'format all the numbers to 4 length by adding prefix 0 until it reaches 4 length
        For index = 0 To Values.GetUpperBound(0)
            ' Clamps each value to 0..9999 so that it fits 4 decimal digits. Arrays are passed by
            ' reference, so the caller's own elements are changed: {5, 12345, -3} becomes {5,
            ' 9999, 0} and sends "000599990000".
            If Values(index) > 9999 Then Values(index) = 9999
            If Values(index) < 0 Then Values(index) = 0
            val(index) = Values(index).ToString

            While val(index).Length < 4
                val(index) = val(index).Insert(0, "0")
            End While
            allValues = allValues + val(index)
        Next

        'calculate the complete chain on with the checksum included
        cmd = CheckSum(cmd + mInitial + len2 + allValues)

        mCType = type
        mMessage = ""
        mAction = CurrentAction.Writing
        ' Stopped first so the 10 s start again: the previous write left the timer running.
        mTimeOut.Enabled = False
        mTimeOut.Enabled = True
        Thread.Sleep(10)
        SerialPort.Write(cmd)
    End Sub
#End Region
#Region "WriteStringInHex"
    Public Sub WriteStringInHex(ByVal type As MemoryType, ByVal Initial As String, ByVal Length As Integer, ByVal Values() As String)
        Dim init As String = Hex(Initial)
        Dim lenHex As String = Hex(Length)
        Dim cmd As String = Nothing
        Dim len2 As String = Nothing
        Dim val(), allValues As String
        Dim index As Integer
        If mAction <> CurrentAction.None Then
            RaiseEvent WriteError(type, Initial)
            Return
        End If

        Select Case type

            Case MemoryType.DM
                cmd += "@00FA080000200000000000000010282"
            Case MemoryType.AR
                cmd += "@00WJ"
            Case MemoryType.HR
                cmd += "@00WH"
            Case MemoryType.IR
                cmd += "@00WR"
        End Select

        mType = type
        mInitial = init
        len2 = lenHex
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
        While len2.Length < 6
            len2 = len2.Insert(0, "0")
        End While

        ReDim val(Values.GetUpperBound(0))

        'format all the numbers to 4 length by adding prefix 0 until it reaches 4 length
        For index = 0 To Values.GetUpperBound(0)
            ' Each string is left-padded with "0" to 4 characters, so "A" becomes "000A". A longer
            ' string is sent whole.
            val(index) = Values(index)
            While val(index).Length < 4
                val(index) = val(index).Insert(0, "0")
            End While
            allValues = allValues + val(index)
        Next

        cmd = CheckSum(cmd + mInitial + len2 + allValues)

        mCType = type
        mMessage = ""
        mAction = CurrentAction.Writing
        ' Stopped first so the 10 s start again: the previous write left the timer running.
        mTimeOut.Enabled = False
        mTimeOut.Enabled = True
        Thread.Sleep(10)
        SerialPort.Write(cmd)
    End Sub
#End Region
#End Region

#Region "Event Handlers and Related"
#Region "SerialPortDataReceived"
    ''' <summary>
    ''' While True, incoming data is ignored here and left in the port.
    ''' </summary>
    Private mReadingThoughtware As Boolean = False

    Private Sub SerialPort_DataReceived() Handles SerialPort.DataReceived
        If mReadingThoughtware Then Return
        Dim serialmsg As String = ""

        Try
            Dim M As Integer = SerialPort.BytesToRead()
            ' Bytes are collected while reading or writing. In any other state the message
            ' passed on stays "".
            If mAction = CurrentAction.Reading OrElse mAction = CurrentAction.Writing Then
                If SerialPort.BytesToRead > 0 Then
                    ' Reads one byte at a time until the "*" CR terminator appears, blocking
                    ' inside ReadByte if the rest of the reply is slow to arrive.
                    Do Until InStr(serialmsg, "*" & vbCr) <> 0
                        serialmsg += Chr(SerialPort.ReadByte())
                    Loop

                End If
            End If
        Catch ex As Exception
            ' A port failure is reported as a DM read error with the text "Error", even during a
            ' write.
            RaiseEvent ReadError(MemoryType.DM, "Error")
            Return
        End Try
        ' In any other state nothing is dispatched; the bytes are discarded below.
        Select Case mAction
            Case CurrentAction.Reading
                ProcessReadingsNow(serialmsg)
            Case CurrentAction.Writing
                ProcessWriting(serialmsg)
        End Select
        Try
            ' Drops anything after the terminator so that it is not read as the start of the next
            ' reply.
            If SerialPort.BytesToRead > 0 Then SerialPort.DiscardInBuffer()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub PLCTC_AfterWriteDone(ByVal type As MemoryType, ByVal Initial As String) Handles Me.AfterWriteDone

    End Sub
    ''' <summary>
    ''' An operation with no complete reply within the 10 s of mTimeOut ends with ReadError or
    ''' WriteError, so the next command is not rejected as busy.
    ''' </summary>
    Private Sub mTimeOut_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles mTimeOut.Elapsed
        ' Switched off first so that it fires only once per command.
        mTimeOut.Enabled = False
        Select Case mAction
            Case CurrentAction.Reading
                mAction = CurrentAction.None
                mMessage = ""
                ' Reports the type and address of the command that timed out, from mCType and
                ' mInitial.
                RaiseEvent ReadError(mCType, mInitial)
            Case CurrentAction.Writing
                mAction = CurrentAction.None
                mMessage = ""
                RaiseEvent WriteError(mCType, mInitial)
        End Select
    End Sub
#End Region
#End Region
End Class
