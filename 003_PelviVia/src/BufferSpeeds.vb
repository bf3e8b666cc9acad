''' <summary>
''' Edits the four buffer speeds (My.Settings.BufferSpeed1-4) shown on the BRADATIX settings page.
''' Save stores all four; Cancel stores nothing.
''' </summary>
Public Class BufferSpeeds

    Private Sub BufferSpeeds_Load(sender As Object, e As EventArgs) Handles Me.Load
        numSpeed1.Value = My.Settings.BufferSpeed1
        numSpeed2.Value = My.Settings.BufferSpeed2
        numSpeed3.Value = My.Settings.BufferSpeed3
        numSpeed4.Value = My.Settings.BufferSpeed4
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Common.WriteSettings("BufferSpeed1", CInt(numSpeed1.Value))
        Common.WriteSettings("BufferSpeed2", CInt(numSpeed2.Value))
        Common.WriteSettings("BufferSpeed3", CInt(numSpeed3.Value))
        Common.WriteSettings("BufferSpeed4", CInt(numSpeed4.Value))
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class
