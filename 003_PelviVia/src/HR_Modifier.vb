' Provides a small borderless window that reads and writes single HR bits on an Omron PLC through
' the mOmron driver. Load sets up the serial port from the saved settings. The Read and Write
' buttons check that the address has the "NN.NN" form and then pass it to the driver with an "H"
' prefix. Read results come back through DataReceived, and a completed write raises
' AfterWriteDone. Cancel disposes the driver before the window closes.
Imports OmronDriver131.Common
Imports OmronDriver131
Imports System.Windows.Forms
Imports System.IO.Ports
Public Class HR_Modifier

    ''' <summary>
    ''' Raised by btnWrite_Click after WriteData returns, so the confirmation balloon stays separate
    ''' from the write code.
    ''' </summary>
    Private Event AfterWriteDone()

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Title.MouseMove
        If drag Then
            ' Keeps the cursor's offset from the form's corner fixed. For example, with posX = 30,
            ' moving the cursor to X = 200 puts Left at 170.
            Me.Top = Cursor.Position.Y - posY
            Me.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Title.MouseDown
        drag = True
        ' Records where the cursor sits relative to the form's top-left corner. For example, Left
        ' 100 and cursor X 130 gives posX = 30.
        posX = Cursor.Position.X - Me.Left
        posY = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub HR_Modifier_AfterWriteDone() Handles Me.AfterWriteDone
        ' Reads both text boxes when the event fires, so it reports whatever they hold after the
        ' write.
        doBalloon("Value of " & txtValue.Text & " was written  to HR " & txtWriteAddress.Text, 3)
    End Sub

#Region "SetFormStyle"

    ''' <summary>
    ''' Shared by the three Title mouse handlers: the drag offset and whether a drag is in progress.
    ''' </summary>
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean

#End Region

    Private Sub HR_Modifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mOmron.PortName = My.Settings.Comm

        ' PortStatus 0 selects 7 data bits, even parity and two stop bits, and 1 selects 8-N-1.
        ' Any other value leaves the driver's own defaults.
        Select Case My.Settings.PortStatus
            Case 0
                mOmron.DataBits = 7
                mOmron.Parity = Parity.Even
                mOmron.StopBits = StopBits.Two
            Case 1
                mOmron.DataBits = 8
                mOmron.Parity = Parity.None
                mOmron.StopBits = StopBits.One
        End Select

    End Sub

    ''' <summary>
    ''' Returns True only if val has exactly one "." and, for lengths 3 to 5, digits in the expected
    ''' places around it. Other lengths with one dot reach the final True without any position
    ''' checks.
    ''' </summary>
    Private Function GetCorrectFormat(val As String) As Boolean

        Dim bFLAG As Boolean

        ' Zero dots or more than one dot fails straight away.
        If Me.CountOfChar(val, ".") > 1 Or Me.CountOfChar(val, ".") < 1 Then
            bFLAG = False
        Else
            Select Case val.Length
                Case 3
                    For i As Integer = 0 To 2
                        ' Exit Function returns the function's own value, which is still the
                        ' default False, so any failed position check rejects the input.
                        If Not IsNumeric(val.Substring(0, 1)) Then bFLAG = False : Exit Function
                        If Not val.Substring(1, 1).Contains(".") Then bFLAG = False : Exit Function
                        If Not IsNumeric(val.Substring(2, 1)) Then bFLAG = False : Exit Function
                    Next
                Case 4

                    If Me.GetCharCountBeforeDecimal(val) = 1 Then
                        For i As Integer = 0 To 3
                            If Not IsNumeric(val.Substring(0, 1)) Then bFLAG = False : Exit Function
                            If Not val.Substring(1, 1).Contains(".") Then bFLAG = False : Exit Function
                            If Not IsNumeric(val.Substring(2, 1)) Then bFLAG = False : Exit Function
                            If Not IsNumeric(val.Substring(3, 1)) Then bFLAG = False : Exit Function
                        Next
                    ElseIf Me.GetCharCountBeforeDecimal(val) = 2 Then
                        For i As Integer = 0 To 3
                            If Not IsNumeric(val.Substring(0, 1)) Then bFLAG = False : Exit Function
                            If Not IsNumeric(val.Substring(1, 1)) Then bFLAG = False : Exit Function
                            If Not val.Substring(2, 1).Contains(".") Then bFLAG = False : Exit Function
                            If Not IsNumeric(val.Substring(3, 1)) Then bFLAG = False : Exit Function
                        Next
                    End If

                Case 5

                    For i As Integer = 0 To 4

                        ' For example, "26.10" passes every check, while "2.610" fails at position
                        ' 1.
                        If Not IsNumeric(val.Substring(0, 1)) Then bFLAG = False : Exit Function
                        If Not IsNumeric(val.Substring(1, 1)) Then bFLAG = False : Exit Function
                        If Not val.Substring(2, 1).Contains(".") Then bFLAG = False : Exit Function
                        If Not IsNumeric(val.Substring(3, 1)) Then bFLAG = False : Exit Function
                        If Not IsNumeric(val.Substring(4, 1)) Then bFLAG = False : Exit Function

                    Next

            End Select

            ' Reached only when no position check exited early.
            bFLAG = True
        End If

        Return bFLAG

    End Function

    ''' <summary>
    ''' Counts how many characters of val equal ValToCheck, comparing one character at a time.
    ''' </summary>
    Private Function CountOfChar(val As String, ValToCheck As String) As Integer

        Dim intCounter As Integer = 0

        For i As Integer = 0 To val.Length - 1
            If val(i) = ValToCheck Then intCounter = intCounter + 1
        Next

        Return intCounter

    End Function

    Private Function GetCharCountBeforeDecimal(val As String) As Integer
        'takes the total str length of the entire var and subtract from point will leave 
        'the total chars before decimal point- this correlates to Bit#
        Dim intPlacement As Integer = InStr(val, ".")

        ' InStr is 1-based and returns 0 when there is no dot. "26.10" gives 3, so the result is
        ' 2, and a string without a dot gives -1.
        Return intPlacement - 1

    End Function

    Private Function GetCharCountAfterDecimal(val As String) As Integer

        Dim endCount, intPlacement As Integer

        intPlacement = InStr(val, ".")  'finds place of 

        ' For "26.10", 5 - 3 = 2 characters after the point.
        endCount = Len(val) - intPlacement

        Return endCount

    End Function

    Private Sub btnRead_Click(sender As System.Object, e As System.EventArgs) Handles btnRead.Click

        Dim DataToRead As String = txtReadAddress.Text
        ' Both buttons accept only five-character addresses, so only the length-5 checks in
        ' GetCorrectFormat apply here.
        If DataToRead.Length <> 5 Then
            doBalloon("Format Example:  26.10:  2 numbers to the left of decimal point and 2 numbers to the right", 10)
            Exit Sub
        End If

        If GetCorrectFormat(DataToRead) Then
            ' Only one word is requested, and the value shows up in txtReadValue when mOmron
            ' raises DataReceived.
            mOmron.ReadAny("H" & DataToRead, 1)
        Else
            doBalloon("Incorrect Format of HR address", 3)
            Exit Sub
        End If


    End Sub

    Private Sub mOmron_DataReceived(sender As Object, e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived

        ' Only the first value is used, matching the count of 1 requested in btnRead_Click.
        txtReadValue.Text = e.Values(0)

    End Sub

    Private Sub mOmron_ComError(sender As Object, e As PlcComErrorEventArgs) Handles mOmron.ComError

        doBalloon("Connection Failed, Check Settings and Try Again", 3)

    End Sub

    Private Sub btnWrite_Click(sender As System.Object, e As System.EventArgs) Handles btnWrite.Click

        If txtWriteAddress.Text.Length <> 5 Then
            doBalloon("Format Example:  26.10:  2 numbers to the left of decimal point and 2 numbers to the right", 10)
            Exit Sub
        End If

        Dim writeVal As Integer
        Try
            ' CInt rounds decimal text, so "0.6" becomes 1 and is accepted, while "1.5" becomes 2
            ' and is rejected.
            writeVal = CInt(txtValue.Text)
            If writeVal < 0 Or writeVal > 1 Then doBalloon("Write Value must be a ZERO(0) or a ONE(1)", 8) : Exit Sub
        Catch ex As Exception
            doBalloon("Write Value must be a number", 4)
            Exit Sub
        End Try

        Try
            ' The conversion only rejects non-numeric text. "26.10" converts to 26, and the result
            ' is not used.
            Dim writeAddress As Integer = CInt(txtWriteAddress.Text)
            If Not GetCorrectFormat(txtWriteAddress.Text) Then doBalloon("Incorrect Format of HR address", 3) : Exit Sub
        Catch ex As Exception
            doBalloon("Write Address Must Be A Number", 4)
            Exit Sub
        End Try

        mOmron.WriteData("H" & txtWriteAddress.Text, writeVal.ToString)

        ' Raised right after WriteData returns, so the balloon appears immediately after the call.
        RaiseEvent AfterWriteDone()

    End Sub

    ''' <summary>
    ''' Disposes the driver and clears the reference. Called before Close so the port is released.
    ''' </summary>
    Private Sub KillOmron()
        If Not IsNothing(mOmron) Then
            mOmron.Dispose()
        End If
        mOmron = Nothing

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        KillOmron()
        Close()
    End Sub

End Class
