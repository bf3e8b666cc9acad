Imports System.Windows.Forms
Imports PelviVia

''' <summary>
''' The start page's picture tiles and the second-level tiles move mMain to the page they name.
''' </summary>
<Collection("PelviVia settings")>
Public Class TileNavigationTests

    <Fact>
    Public Sub TileClickNavigatesMainToItsPage()
        Dim main = PelviVia.My.MyProject.Forms.mMain
        Dim start As New pMain
        Click(start.lblSettings.lblTitle)
        Dim settings = Assert.IsType(Of pSettings)(main.Controls(0))
        Click(settings.lblHistoryMonitor.lblTitle)
        Assert.IsType(Of pHistoryMonitor)(main.Controls(0))
    End Sub
End Class
