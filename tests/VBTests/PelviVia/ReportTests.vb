Imports System.Threading
Imports System.Windows.Forms
Imports ClosedXML.Excel
Imports PelviVia
Imports PlcStandIn

''' <summary>
''' The report jobs: Machine Errors writes the counts its page read from the PLC into
''' MachineErrors.xlsx, and the pattern page's Report writes Reports\MyReport.pdf.
''' </summary>
<Collection("PelviVia settings")>
Public Class ReportTests
    Implements IDisposable

    Private ReadOnly added As New List(Of String)
    Private ReadOnly answer As New Windows.Forms.Timer With {.Interval = 50}

    Public Sub New()
        ' Patterns.xml, which the pattern page makes, is removed after the test too.
        added.AddRange(CopyToAppPath("dsMachineErrorsTC.xml", "SettingsTemplate.xlsx", "StandardReport.xlsx", "OverheadChartWithLInes.xml",
                                     "OverheadChartWithOUTLInes.xml", "InitialSettings\WalkerPatternSettingsDMs.xml", "Patterns.xml"))
        ' Balloons are answered OK (the report question's OK runs the report; with no PDF viewer here
        ' the pattern report tells so in one).
        AddHandler answer.Tick, Sub()
                                    For Each f In Application.OpenForms.OfType(Of MyMessageBox).ToList
                                        f.DialogResult = DialogResult.OK
                                    Next
                                End Sub
        answer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        answer.Dispose()
        added.ForEach(AddressOf File.Delete)
    End Sub

    <Fact>
    Public Sub MachineErrorsReportHoldsTheCountsRead()
        Dim settings = PelviVia.My.MySettingsProperty.Settings
        Dim oldComm = settings.Comm, oldMT = settings.MT
        Dim seed = Path.GetTempFileName()
        ' Counters of the 21 rows, from D12100 on: row i counts i + 1 (as the page reads the words).
        File.WriteAllText(seed, "D12100=" & String.Join(" ", Enumerable.Range(1, 21).Select(Function(n) n.ToString("0000"))))
        Dim plc As New PlcServer(0, seed)
        plc.Start()
        Dim report = AppPath() & "MachineErrors.xlsx"
        Try
            settings.Comm = "127.0.0.1"
            settings.MT = "100"
            Using host As New Form, page As New pMachineErrors
                host.Controls.Add(page)
                host.Show()
                ' The page's link goes to the stand-in's port instead of the PLC's 5000.
                Dim link = CType(GetType(pMachineErrors).GetField("_mOmron", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(page), OmronDriver.Omron.FINSHostLinkCom)
                link.TcpipPort = CUShort(plc.Port)
                Click(page.btnRead)
                Click(page.btnReport)

                Dim names = Enumerable.Range(0, 21).Where(Function(i) i <> 17).Select(Function(i) page.grd.Sheets(0).GetText(i, 0)).ToList
                Using wb As New XLWorkbook(report)
                    Dim sheet = wb.Worksheet("Report")
                    Assert.Equal("Machine Errors", sheet.Cell(2, 5).GetString())
                    ' Walker shows every row but 17: 20 rows from sheet row 5.
                    Assert.Equal(names, Enumerable.Range(5, 20).Select(Function(r) sheet.Cell(r, 1).GetString()))
                    Assert.Equal(Enumerable.Range(0, 21).Where(Function(i) i <> 17).Select(Function(i) (i + 1).ToString()),
                                 Enumerable.Range(5, 20).Select(Function(r) sheet.Cell(r, 4).GetString()))
                End Using
                ' The report page is shown with the file loaded.
                Assert.IsType(Of pSettings_Report)(PelviVia.My.MyProject.Forms.mMain.Controls(0))
                PelviVia.My.MyProject.Forms.mMain.Controls.Clear()
            End Using
        Finally
            settings.Comm = oldComm
            settings.MT = oldMT
            plc.Stop()
            File.Delete(seed)
            File.Delete(report)
        End Try
    End Sub

    <Fact>
    Public Sub PatternReportWritesThePdf()
        Dim settings = PelviVia.My.MySettingsProperty.Settings
        Dim oldLast = settings.LastPatternOpened
        ' The page opens the last pattern on load; a saved one with a file is given, so the report
        ' saves it back there without a dialog.
        Dim start As New PatternMicsPerLoad With {.Pattern = "Report Pattern", .Travel = 40}
        Assert.Equal("", start.Forwards.Add(2, 38, 2, 14, 0, 40, 4, 0, "A") & start.Forwards.Add(2, 38, 0, 14, 40, 40, 4, 0, "A") & start.Reverses.Add(2, 38, 0, 14, 0, 40, 4, 0, "A"))
        Dim startFile = Path.GetTempFileName()
        start.SaveAsTC(startFile)
        settings.LastPatternOpened = startFile
        Dim pdf = AppPath() & "Reports\MyReport.pdf"
        Dim made = {"lane.jpg", "fpForward.jpg", "fpReverse.jpg", "comp.jpg", "Track.jpg", "MyReport.xlsx"}
        Dim hadReports = Directory.Exists(AppPath() & "Reports")
        Try
            Using host As New Form, page As New pPatternDesign
                host.Controls.Add(page)
                host.Show()
                Dim sw = Stopwatch.StartNew
                While page.lblPatternName.Text <> "Report Pattern" AndAlso sw.ElapsedMilliseconds < 10000
                    Application.DoEvents()
                    Thread.Sleep(10)
                End While
                Click(page.btnReports)
            End Using
            Dim bytes = File.ReadAllBytes(pdf)
            Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(bytes, 0, 4))
            ' The workbook it was drawn from holds the pattern's values; the PDF holds the five
            ' snapshots (lane, both grids, chart, track).
            Using wb As New XLWorkbook(AppPath() & "MyReport.xlsx")
                Assert.Equal("Report Pattern", wb.Worksheet(1).Cell(2, 3).GetString())
            End Using
            Assert.Equal(5, Text.RegularExpressions.Regex.Matches(Text.Encoding.ASCII.GetString(bytes), "/Subtype\s*/Image").Count)
        Finally
            settings.LastPatternOpened = oldLast
            File.Delete(startFile)
            File.Delete(pdf)
            If Not hadReports AndAlso Directory.Exists(AppPath() & "Reports") Then Directory.Delete(AppPath() & "Reports")
            For Each f In made
                File.Delete(AppPath() & f)
            Next
        End Try
    End Sub
End Class
