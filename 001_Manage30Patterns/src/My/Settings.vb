Namespace My
    ''' <summary>
    ''' The library has no settings file of its own. MT, the machine type that PLCTC and
    ''' LoadScreenMicsPerLoad read, is the program's setting, handed in through ReadWrite's constructor;
    ''' "100" is the program's default.
    ''' </summary>
    Friend Class MySettings
        Public MT As String = "100"
    End Class

    Friend Module MySettingsProperty
        Friend ReadOnly Settings As New MySettings
    End Module
End Namespace
