Imports C1.Win.C1Command
Public Class DataMemoryModifier
    Private Event AfterWriteDone()
    ''' <summary>
    ''' Offset from the form's top-left corner to the cursor, captured on mouse-down so dragging
    ''' keeps the grab point fixed.
    ''' </summary>
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) _
   Handles Title.MouseUp
        Me.drag = False
    End Sub
    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) _
Handles Title.MouseMove
        If drag Then
            ' Example: a grab at cursor X 500 with Left 300 gives posX 200, so moving the cursor
            ' to 520 sets Left to 320.
            Me.Top = Cursor.Position.Y - posY
            Me.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) _
Handles Title.MouseDown
        Me.drag = True
        Me.posX = Cursor.Position.X - Left
        Me.posY = Cursor.Position.Y - Top
    End Sub


    Private Sub DataMemoryModifier_AfterWriteDone() Handles Me.AfterWriteDone

        ' Shows the text boxes as typed, so the message repeats the hex text and address exactly
        ' as sent.
        doBalloon("Value of " + txtValue.Text + " was written  to Data Memory " + txtWriteAddress.Text, 3)

    End Sub

    Private Sub DataMemoryModifier_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.mOmron.PortName = My.Settings.Comm
        ' Mode 0 means 7 data bits, even parity and two stop bits; mode 1 means 8N1; any other
        ' value keeps the driver's current framing.
        Select Case My.Settings.PortStatus
            Case 0
                Me.mOmron.DataBits = 7
                Me.mOmron.Parity = System.IO.Ports.Parity.Even
                Me.mOmron.StopBits = System.IO.Ports.StopBits.Two
            Case 1
                Me.mOmron.DataBits = 8
                Me.mOmron.Parity = System.IO.Ports.Parity.None
                Me.mOmron.StopBits = System.IO.Ports.StopBits.One
        End Select

    End Sub

    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click

        Try
            ' The implicit string-to-Integer conversion is the check: it throws on non-numeric
            ' text, and i is never used.
            Dim i As Integer = txtReadAddress.Text
        Catch ex As Exception
            doBalloon("Starting Address Must Be A Number", 4)
            Exit Sub
        End Try

        ' Requests one word from the D area; the result comes back later through DataReceived.
        mOmron.ReadAny("D" + txtReadAddress.Text, 1)

    End Sub

    Private Sub mOmron_DataReceived(sender As Object, e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived

        ' Only the first element is shown, matching the single-word read.
        txtReadValue.Text = e.Values(0)

    End Sub

    Private Sub mOmron_ComError(sender As Object, e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        doBalloon("Connection Failed, Check Settings and Try Again", 3)
    End Sub

    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWrite.Click

        Dim ValueToWrite As String
        Try
            ValueToWrite = txtValue.Text
            ' Parses as hexadecimal, so "1A" passes and "1G" fails, but the original text is what
            ' gets written.
            Dim ValueCheck As Integer = Convert.ToInt32(ValueToWrite, 16)
        Catch ex As Exception
            doBalloon("Write Value must be a number", 4)
            Exit Sub
        End Try
        Try
            Dim ValueToWrite2 As Integer = txtWriteAddress.Text
        Catch ex As Exception
            doBalloon("Write Address Must Be A Number", 4)
            Exit Sub
        End Try

        mOmron.WriteData("D" + txtWriteAddress.Text, ValueToWrite)
        ' Raised once WriteData returns without throwing, which brings up the confirmation
        ' balloon.
        RaiseEvent AfterWriteDone()
    End Sub
    Private Sub KillOmron()
        ' Clearing the field afterwards makes a repeat call do nothing.
        If Not IsNothing(mOmron) Then
            mOmron.Dispose()
        End If
        mOmron = Nothing
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        KillOmron()
        Me.Close()
    End Sub
End Class
