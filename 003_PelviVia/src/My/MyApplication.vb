Namespace My
Partial Class MyApplication

    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
        ' Mono's Save writes a setting not yet read as empty, so each is read once before any Save.
        For Each p As System.Configuration.SettingsProperty In My.Settings.Properties
            Dim value = My.Settings(p.Name)
        Next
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
