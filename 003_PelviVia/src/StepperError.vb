''' <summary>
''' Form that shows fixed troubleshooting text for stepper drive errors. It closes when the header
''' raises its back or exit request. The header's maximize and minimize requests change the window
''' state of mMain, not of this form. On load, lblCommon gets a list of common causes, then two
''' helpers fill lblHelp1 and lblHelp2.
''' </summary>
Public Class StepperError
    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        Close()
    End Sub
    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        Close()
    End Sub

    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        ' Toggle: a maximized window goes to normal, and any other state, including minimized,
        ' goes to maximized.
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If

    End Sub

    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        ' Minimizes mMain rather than this form.
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub StepperError_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The lines are joined with vbCr alone, a carriage return without a line feed.
        lblCommon.Text = "COMMON POSSIBLE CAUSES" + vbCr + _
                         "1. Check for Red Flashing Light on one of the Stepper Motor Drivers. Power being turned off then back on quickly can cause this." + vbCr + _
                         "2. Wire pulled out of terminal block on Stepper Driver." + vbCr + _
                         "3. Driver fuse blown or incorrect fuse."
        ' Each helper sets a different label, so they can run in either order.
        HelpText1()
        HelpText2()

    End Sub
    Private Sub HelpText1()
        lblHelp1.Text = " If the Temperature fault was flashing you would see an even on off flash of the red light. If the Over voltage fault was flashing you would see  a quick flash with a pause before the next flash. "
    End Sub
    Private Sub HelpText2()
        ' vbCr twice leaves an empty line before the paragraph about the flashing light.
        lblHelp2.Text = "Stepper Drive Errors are generated when input 9 is not turned on. Both Drives can cause this error or just one." + vbCr + _
                    "Each Driver has a switch at terminals 10 & 11. Terminal 10 is the common and 11 is normally open. The switches are wired in series back to input 9." + vbCr + vbCr + _
                    "A Flashing Red Light will indicate there is a fault with the Drive, turning power off, then waiting a few seconds, and turning power back on should reset the error. Check error chart for type of fault. "
    End Sub
End Class
