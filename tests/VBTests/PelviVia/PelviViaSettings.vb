''' <summary>
''' The page tests share the program's My.Settings. Mono's settings Save writes a setting that was not
''' read yet as an empty value and reads it back so in the same process, so every setting is read once
''' before the first test of the collection.
''' </summary>
<CollectionDefinition("PelviVia settings")>
Public Class PelviViaSettings
    Implements ICollectionFixture(Of PelviViaSettingsRead)
End Class

Public Class PelviViaSettingsRead
    Public Sub New()
        Dim settings = Global.PelviVia.My.MySettingsProperty.Settings
        For Each p As Configuration.SettingsProperty In settings.Properties
            Dim value = settings(p.Name)
        Next
    End Sub
End Class
