Imports System.Windows.Forms

''' <summary>
''' BRADATIX Settings' COM port +1 stores the next port in the Comm setting the PLC links read.
''' </summary>
<Collection("PelviVia settings")>
Public Class ComPortTests

    <Fact>
    Public Sub ComPlusOneStoresTheNextPortInComm()
        Dim settings = PelviVia.My.MySettingsProperty.Settings
        Try
            Using page As New pBradatixSettings
                page.lblCom.Text = "COM3"
                Click(page.btnPlus1)
                Assert.Equal("COM4", settings.Comm)
            End Using
        Finally
            ' WriteSettings saved the user's settings file: back to the defaults.
            settings.Reset()
        End Try
    End Sub
End Class
