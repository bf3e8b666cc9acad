''' <summary>
''' Serves as a menu page for oil pattern tools. Window buttons in the Header control change the
''' main form mMain's window state or close the application, and Back returns to the start page.
''' Most label tiles ask mMain.LoadPage to show another page, passing this page along. The library
''' tile instead opens a web page in the browser, after first checking for an Internet connection,
''' and reports problems as balloon messages.
''' </summary>
Public Class pOilPatterns

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        Common.CloseBradatix()
    End Sub

    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        ' A maximized main form is restored to normal, and any other state, including minimized,
        ' becomes maximized.
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Header_ExitRequest(sender As Object, e As EventArgs) Handles Header.ExitRequest
        Common.CloseBradatix()
    End Sub

    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        mMain.LoadPage(mMain.States.StartPage, Me)
    End Sub

    Private Sub lblPatternDesign_LabelClicked() Handles lblPatternDesign.LabelClicked
        mMain.LoadPage(mMain.States.PatternDesigner, Me)
    End Sub

    Private Sub lbl7DayPlanner_LabelClicked() Handles lbl7DayPlanner.LabelClicked
        mMain.LoadPage(mMain.States.SevenDayPlanner, Me)
    End Sub

    Private Sub lblPatternLibrary_LabelClicked() Handles lblPatternLibrary.LabelClicked
        ' Offline, only the balloon is shown and no browser launch is tried.
        If Not Common.GotInternet() Then
            Common.doBalloon("Requires an Internet connection", 3)
        Else
            ' If the browser cannot be started, the tile says so.
            Try
                System.Diagnostics.Process.Start("http://patternlibrary.example/PatternLibrary.aspx")
            Catch ex As Exception
                Common.doBalloon("Unable to open the pattern library: " & ex.Message, 3)
            End Try
        End If
    End Sub

    Private Sub lblPatternDownloadHistory_LabelClicked() Handles lblPatternDownloadHistory.LabelClicked
        mMain.LoadPage(mMain.States.DownloadHistory, Me)
    End Sub

    Private Sub lblPatternGlobalSettings_LabelClicked() Handles lblPatternGlobalSettings.LabelClicked
        mMain.LoadPage(mMain.States.PatternGlobalSettings, Me)
    End Sub

End Class
