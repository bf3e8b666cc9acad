''' <summary>
''' Runs the interactive update check on load, then closes once it returns.
''' </summary>
Public Class CheckForUpdatesForm

    Private Sub CheckForUpdatesForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        UpdateController1.UpdateInteractive(Me)
        Me.Close()
    End Sub
End Class
