Imports System.Threading
Imports System.Windows.Forms
Imports PelviVia

''' <summary>
''' The File button of the pattern page opens FileMenu; the choice made there runs on the page.
''' </summary>
<Collection("PelviVia settings")>
Public Class FileMenuTests

    <Fact>
    Public Sub NewChosenInFileMenuStartsANewPattern()
        ' The page reads its chart and settings files from the program's folder (AppPath), which
        ' under the test host is not the test's own folder: copies go there for the test's length.
        Dim added As New List(Of String)
        Dim here = Path.GetDirectoryName(New Uri(GetType(FileMenuTests).Assembly.CodeBase).LocalPath) & "\"
        For Each f In {"OverheadChartWithLInes.xml", "OverheadChartWithOUTLInes.xml", "InitialSettings\WalkerPatternSettingsDMs.xml", "Patterns.xml"}
            If Not File.Exists(Common.AppPath() & f) Then
                Directory.CreateDirectory(Path.GetDirectoryName(Common.AppPath() & f))
                If File.Exists(here & f) Then File.Copy(here & f, Common.AppPath() & f)
                added.Add(Common.AppPath() & f)
            End If
        Next
        Dim answer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler answer.Tick, Sub()
                                    For Each f In Application.OpenForms.Cast(Of Form).ToList
                                        If TypeOf f Is FileMenu Then CType(f, FileMenu).btnNew.PerformClick()
                                        If TypeOf f Is PelviVia.InputBox Then
                                            CType(f, PelviVia.InputBox).txtResult.Text = "Tested Pattern"
                                            CType(f, PelviVia.InputBox).btnOK.PerformClick()
                                        End If
                                        If TypeOf f Is MyMessageBox Then f.DialogResult = DialogResult.No
                                    Next
                                End Sub
        ' The page opens the last pattern on load: a saved one is given.
        Dim start As New PatternMicsPerLoad With {.Pattern = "Start Pattern"}
        Dim startFile = Path.GetTempFileName()
        start.SaveAsTC(startFile)
        PelviVia.My.MySettingsProperty.Settings.LastPatternOpened = startFile
        Try
            Using host As New Form, page As New pPatternDesign
                answer.Start()
                host.Controls.Add(page)
                host.Show()
                Dim sw = Stopwatch.StartNew
                While page.lblPatternName.Text <> "Start Pattern" AndAlso sw.ElapsedMilliseconds < 10000
                    Application.DoEvents()
                    Thread.Sleep(10)
                End While
                Click(page.btnFile)
                Assert.Equal("Tested Pattern", page.lblPatternName.Text)
            End Using
        Finally
            answer.Dispose()
            added.ForEach(AddressOf File.Delete)
            File.Delete(startFile)
        End Try
    End Sub
End Class
