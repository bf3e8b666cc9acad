''' <summary>
''' Help for the buffer error (machine error row 20), shown the way StepperError is for row 12.
''' </summary>
Public Class BufferError

    Private Sub BufferError_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblCommon.Text = "COMMON POSSIBLE CAUSES" + vbCr +
                         "1. Fuse has blown." + vbCr +
                         "2. Sensor is damaged." + vbCr +
                         "3. Problem with Drive Board."
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
