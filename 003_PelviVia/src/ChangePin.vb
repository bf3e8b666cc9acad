''' <summary>
''' Reads and sets a four-digit PIN on a Bluetooth adapter over a serial port, and lets the
''' borderless form be dragged by its title. Load configures the port without opening it, and the
''' Read and Write buttons open it before sending text commands that end in a carriage return. Each
''' button sets _mAction before it writes. The DataReceived handler runs on a port thread and reads
''' _mAction to decide which reply lines to skip. Partial replies build up in _mReply until a
''' carriage return ends a line, and the digits from each line are then shown in ReadResult on the
''' UI thread.
''' </summary>
Public Class ChangePin
    Private WithEvents SerialPort As IO.Ports.SerialPort
    ''' <summary>
    ''' Which command the next reply line answers. The button handlers set it before writing, and
    ''' the serial event thread reads it and moves it from Writing back to Reading.
    ''' </summary>
    Private _mAction As CurrentAction
    ''' <summary>
    ''' Text received but not yet ended by a carriage return, kept across DataReceived events.
    ''' </summary>
    Private _mReply As String = ""
    ''' <summary>
    ''' Offset of the cursor from the form's top-left corner, taken on mouse down so the form keeps
    ''' the same grip point while dragged.
    ''' </summary>
    Private posX, posY As Integer
    Private drag As Boolean

    Private Enum CurrentAction
        Reading
        Writing
        None
        ReadingThoughtware
    End Enum

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseMove
        If drag Then
            Me.Top = Cursor.Position.Y - posY
            Me.Left = Cursor.Position.X - posX
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseDown
        drag = True
        posX = Cursor.Position.X - Left
        posY = Cursor.Position.Y - Top
    End Sub

    Private Sub CloseBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseBox.Click
        If Not IsNothing(SerialPort) Then
            ' The port exists only after Load has run, hence the Nothing check.
            SerialPort.Close()
        End If
        Me.Close()
    End Sub

    Private Sub ChangePin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only configured here; the Read and Write buttons open it.
        SerialPort = New IO.Ports.SerialPort
        SerialPort.PortName = My.Settings.Comm
        SerialPort.BaudRate = 115200
        SerialPort.Parity = IO.Ports.Parity.None
        SerialPort.DataBits = 8
        SerialPort.StopBits = IO.Ports.StopBits.One
        ' ReceivedBytesThreshold keeps its default of 1 (Mono has no setter for it): DataReceived
        ' fires as soon as one byte is buffered, so one reply can be split across several events.

        Dim str As String = "1. Remove the Bluetooth module from the lane machine and plug in the power cable included with your module." & vbCr
        str += "2. Set power switch on side of module from DB9-Pin9 to USB/Battery" & vbCr
        str += "3. Plug the Bluetooth adapter to a standard serial cable or USB to serial cable, connected to your computer" & vbCr
        str += "4. Change the com port setting in BRADATIX to reflect the hard port of your computer or USB to serial cable." & vbCr
        str += "5. Set switch on side of module to DCE" & vbCr
        str += "6. Read Current PIN" & vbCr
        str += "7. Enter NEW PIN number,4 Digit Number, write it down in a secure place" & vbCr
        str += "8. Write NEW PIN, 4 Digit Number" & vbCr
        str += "9. Set switch on side of module to DTE" & vbCr
        str += "10. Re-attach to lane machine"
        str += vbCr
        str += "11. Return power switch back to DB9-Pin9"
        str += vbCr
        str += "12. Set BRADATIX com port to Bluetooth com port."
        str += vbCr
        str += vbCr
        str += "NOTE: YOU MAY HAVE TO REMOVE THE MODULE FROM YOUR COMPUTER AND RE-ADD, AND RE-CHECK WHAT COM PORT IT IS. "
        Instructions.Text = str
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        ' Reopens the port for each read. DoEvents lets pending UI messages run between close and
        ' open.
        If SerialPort.IsOpen Then SerialPort.Close()
        Application.DoEvents()
        SerialPort.Open()
        _mAction = CurrentAction.Reading
        SerialPort.Write("PIN=?" + vbCr)
    End Sub

    Private Sub btnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWrite.Click

        If Common.DoQuestionBalloon("Change PIN in Bluetooth Adapter", "OK") = DialogResult.No Then Exit Sub

        Dim input As New InputBox("Enter 4 Digit PIN")
        input.ShowDialog()
        If input.InputResult = "" Then Exit Sub
        ' Like "####" needs each of the four characters to be a digit, so "12a4" and "123" are
        ' both rejected.
        If input.InputResult.Length <> 4 OrElse Not input.InputResult Like "####" Then
            Common.doBalloon("Must Enter a 4 Digit Number", 4)
            Exit Sub
        End If
        ' The port is opened here if Read Current PIN has not opened it. Writing mode keeps the
        ' reply to the set command out of ReadResult.
        If Not SerialPort.IsOpen Then SerialPort.Open()
        _mAction = CurrentAction.Writing
        SerialPort.Write("PIN=" + input.InputResult + vbCr)

        Application.DoEvents()
        ' Queries again so the result shows the PIN the adapter now holds. The handler returns to
        ' Reading mode once the reply to the set command is complete.
        SerialPort.Write("PIN=?" + vbCr)
    End Sub

    Private Sub SerialPort_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort.DataReceived
        Dim str As String = ""
        Dim numBytesIn As Integer = SerialPort.BytesToRead
        _mReply += SerialPort.ReadExisting
        ' Index of the first carriage return in the buffered text, or -1 if no full line has
        ' arrived yet.
        Dim lineEnd As Integer = _mReply.IndexOf(vbCr)

        ' Splits off each complete line. For example, a buffer of "OK" & vbCr & "12" yields the
        ' line "OK" and keeps "12" until a later event brings its carriage return.
        Do While lineEnd >= 0
            str = _mReply.Substring(0, lineEnd)
            _mReply = _mReply.Substring(lineEnd + 1)
            lineEnd = _mReply.IndexOf(vbCr)

            ' The first complete reply after the set command belongs to that command.
            If _mAction = CurrentAction.Writing Then
                _mAction = CurrentAction.Reading
                Continue Do
            End If

            ' Keeps only numeric characters, so a line of "PIN=1234" becomes "1234" and a line
            ' with no digits is ignored.
            Dim FilteredOutput = CheckForNumber(str)

            If _mAction = CurrentAction.Reading AndAlso FilteredOutput <> "" Then
                For i = 0 To FilteredOutput.Length - 1
                    If Char.IsLetter(FilteredOutput(i)) Then
                        Exit Sub
                    End If
                Next

                ' DataReceived is raised on a secondary thread, so the label update is marshalled
                ' to the UI thread.
                Invoke(Sub() ReadResult.Text = FilteredOutput)
            End If
        Loop

    End Sub

    ''' <summary>
    ''' Char.IsNumber also accepts non-ASCII numeric characters, so the result can hold more than 0
    ''' to 9. An empty input gives an empty string.
    ''' </summary>
    Public Function CheckForNumber(ByVal StringToCheck As String) As String
        Dim output As String = ""
        For i = 0 To StringToCheck.Length - 1
            If Char.IsNumber(StringToCheck(i)) Then
                output += StringToCheck(i)
            End If
        Next
        Return output
    End Function
End Class
