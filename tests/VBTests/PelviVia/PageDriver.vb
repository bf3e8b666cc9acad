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
