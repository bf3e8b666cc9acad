''' <summary>
''' Wraps an update controller set up with an application id, a public key and an update location.
''' DoUpdate runs an interactive update check owned by the form given to the constructor.
''' </summary>
Public Class CheckForUpdate

    Dim update As New Kjs.AppLife.Update.Controller.UpdateController
    Dim mF As System.Windows.Forms.Form

    Public Sub New(ByVal f As System.Windows.Forms.Form)
        update.ApplicationId = New Guid("00000000-0000-0000-0000-000000000000")
        update.PublicKeyToken = "<RSAKeyValue><Modulus>wKBZmlo6Irqb+8ReIHzWVcbAsx+C4X622CEQjvF2C1TmBgkl25fo/GpcFruGTKJTdUCDuB27jIEPYNVqPBALdNLU4pY3MJbdin+TWdIDHHOePDGrKXGwNFqZ1I1o+4w4UyTr3UzBI2kLujTP+L4bdTjFjxoXS3E37VaAR1arE58=</Modulus><Exponent>AQAB</Exponent></RSAKeyValue>"
        update.UpdateLocation = "ftp://ftp.updates.example/kosipro2010/flex"
        update.UseHostAssemblyVersion = True
        mF = f
    End Sub

    Public Sub DoUpdate()
        update.UpdateInteractive(mF)
    End Sub

End Class
