Namespace My
Partial Class MyApplication

    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
        IsComma()

        ' Clearing and saving the flag afterward means old settings are copied only once, not
        ' every start.
        If My.Settings.VersionUpgrade = True Then
            My.Settings.Upgrade()
            My.Settings.VersionUpgrade = False
            My.Settings.Save()
        End If

        If My.Settings.CheckForUpdate <> "0" Then
            Dim f As New CheckForUpdatesForm
            f.ShowDialog()
        End If

    End Sub
End Class
End Namespace
