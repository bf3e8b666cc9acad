Imports System.Windows.Forms
Imports PelviVia

''' <summary>
''' Set Buffer Speeds on the BRADATIX settings page opens BufferSpeeds; its Save stores the four
''' speeds and the page shows them.
''' </summary>
<Collection("PelviVia settings")>
Public Class BufferSpeedsTests

    <Fact>
    Public Sub SavedSpeedsReachSettingsAndPage()
        Dim settings = PelviVia.My.MySettingsProperty.Settings
        Dim answer As New Timer With {.Interval = 50}
        AddHandler answer.Tick, Sub()
                                    For Each f In Application.OpenForms.OfType(Of BufferSpeeds).ToList
                                        f.numSpeed1.Value = 110 : f.numSpeed2.Value = 220 : f.numSpeed3.Value = 330 : f.numSpeed4.Value = 440
                                        f.btnSave.PerformClick()
                                    Next
                                End Sub
        Try
            Using page As New pBradatixSettings
                answer.Start()
                Click(page.btnSetBufferSpeeds)
                Assert.Equal({110, 220, 330, 440}, {settings.BufferSpeed1, settings.BufferSpeed2, settings.BufferSpeed3, settings.BufferSpeed4})
                Assert.Equal("Buffer 4 Speed: 440", page.lblBufferSpeed4.Text)
            End Using
        Finally
            answer.Dispose()
            ' Save wrote the user's settings file (under Mono with every string setting emptied):
            ' back to the defaults.
            settings.Reset()
        End Try
    End Sub
End Class
