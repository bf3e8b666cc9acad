Imports System.Threading
Imports System.Windows.Forms

''' <summary>
''' Drives the program's pages as a user does: a click on a control, and the UI left to run until
''' what the click started has happened.
''' </summary>
Friend Module PageDriver

    Friend Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs the UI until done holds, at most the given seconds; uiErrors tell why it didn't.</summary>
    Friend Sub WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Integer = 10, Optional ByVal uiErrors As IEnumerable(Of String) = Nothing)
        Dim sw = Stopwatch.StartNew
        While Not done() AndAlso sw.Elapsed.TotalSeconds < seconds
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Assert.True(done(), If(uiErrors Is Nothing, Nothing, String.Join("; ", uiErrors)))
    End Sub

    ''' <summary>
    ''' The pages read their data files from the program's folder (AppPath), which under the test host
    ''' is not the test's own folder: the files missing there are copied from the test's folder. Returns
    ''' the paths added, for the test to delete.
    ''' </summary>
    Friend Function CopyToAppPath(ByVal ParamArray files As String()) As List(Of String)
        Dim added As New List(Of String)
        Dim here = Path.GetDirectoryName(New Uri(GetType(PageDriver).Assembly.CodeBase).LocalPath) & "\"
        For Each f In files
            If Not File.Exists(AppPath() & f) Then
                Directory.CreateDirectory(Path.GetDirectoryName((AppPath() & f).Replace("\", "/")))
                If File.Exists(here & f) Then File.Copy(here & f, AppPath() & f)
                added.Add(AppPath() & f)
            End If
        Next
        Return added
    End Function

    ''' <summary>
    ''' The pattern page opens the last pattern on load: a saved "Start Pattern" with loads is given
    ''' (its file in startFile), and the save dialogs start in a new folder (in folder).
    ''' </summary>
    Friend Sub GiveStartPattern(ByRef startFile As String, ByRef folder As String)
        Dim start As New PatternMicsPerLoad With {.Pattern = "Start Pattern", .Travel = 40}
        Assert.Equal("", start.Forwards.Add(2, 38, 2, 14, 0, 40, 4, 0, "A") & start.Forwards.Add(2, 38, 0, 14, 40, 40, 4, 0, "A") & start.Reverses.Add(2, 38, 0, 14, 0, 40, 4, 0, "A"))
        startFile = Path.GetTempFileName()
        start.SaveAsTC(startFile)
        Dim settings = PelviVia.My.MySettingsProperty.Settings
        settings.LastPatternOpened = startFile
        folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        settings.InitialDirectory = folder
    End Sub

    ''' <summary>
    ''' Answers the dialogs a page opened: Yes to a question, fileName to SaveBox, and in PatternList
    ''' the file whose name holds fileName (Cancel when none does).
    ''' </summary>
    Friend Sub AnswerDialogs(ByVal fileName As String)
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            If TypeOf f Is MyMessageBox Then
                f.DialogResult = DialogResult.Yes
            ElseIf TypeOf f Is SaveBox Then
                CType(f, SaveBox).txtFileName.Text = fileName
                Click(CType(f, SaveBox).btnOK)
            ElseIf TypeOf f Is PatternList Then
                Dim list = CType(f, PatternList).lstPatterns
                For i = 0 To list.Items.Count - 1
                    If list.Items(i).ToString.Contains(fileName) Then list.SelectedIndex = i
                Next
                Click(If(list.SelectedIndex = -1, CType(f, PatternList).btnCancel, CType(f, PatternList).btnOpen))
            End If
        Next
    End Sub

End Module
