Imports PelviVia

''' <summary>
''' A sent pattern is added to Patterns.xml (through the typed dsPatterns) and the download
''' history page lists it.
''' </summary>
<Collection("PelviVia settings")>
Public Class DownloadHistoryTests

    <Fact>
    Public Sub SentPatternGetsARowInPatternsXml()
        ' Patterns.xml in the program's folder is the history file the program keeps. Its bytes
        ' are held here so the Finally block can put the user's copy back, or leave no file if
        ' there was none before.
        Dim xml = Common.AppPath() & "Patterns.xml"
        Dim saved = If(File.Exists(xml), File.ReadAllBytes(xml), Nothing)
        Try
            ' Deleting the file first makes OpenPatternsDataset start from an empty history, so
            ' the one row added next is the only row the grid can show.
            File.Delete(xml)
            Common.OpenPatternsDataset()
            Common.AddDownloadedPattern("7", "House Shot", New Date(2024, 3, 5))

            Using page As New pDownloadHistory
                page.AlwaysRunMe()
                Dim sheet = page.grd.Sheets(0)
                Assert.Equal(1, sheet.RowCount)
                Assert.Equal({"7", "House Shot", New Date(2024, 3, 5).ToShortDateString()},
                             {sheet.GetText(0, 0), sheet.GetText(0, 1), sheet.GetText(0, 2)})
            End Using
        Finally
            File.Delete(xml)
            If saved IsNot Nothing Then File.WriteAllBytes(xml, saved)
        End Try
    End Sub
End Class
