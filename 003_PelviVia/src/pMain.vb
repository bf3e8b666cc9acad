' A start page whose link labels either open other pages through mMain.LoadPage, passing this page
' as the second argument, or open outside targets. Header events minimize, maximize or close the
' application. The page's mouse-down, move and up handlers let it drag the mMain window. On load
' it rewrites a bare numeric port setting into "COM" form. AlwaysRunMe fills in the machine and
' version labels from the settings.
Imports DevExpress.XtraEditors

Public Class pMain

    ''' <summary>
    ''' posX and posY hold the cursor's offset from mMain's top-left corner, taken on mouse-down, so
    ''' the window keeps the same grip point while it is dragged.
    ''' </summary>
    Dim posX, posY As Integer
    Dim drag As Boolean
    ''' <summary>
    ''' Index of the next banner image to show, which cycles through 1 to 3.
    ''' </summary>
    Dim AddIndex As Integer = 1
    Sub AlwaysRunMe()

        DisplayMachineName()

    End Sub
    Private Sub CloseBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.ExitRequest

        Common.CloseBradatix()

    End Sub
    Private Sub MaxBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.MaximizeRequest
        ' This toggles between maximized and normal; a minimized window is not maximized, so it
        ' gets maximized.
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub lblOilPatterns_LabelClicked() Handles lblOilPatterns.LabelClicked
        mMain.LoadPage(mMain.States.OilPatterns, Me)

    End Sub

    Private Sub Header_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If drag = True Then
            ' Subtracting the stored offset keeps the cursor at the same point in the window; a
            ' grab 100 px from the left edge with the cursor at x=600 puts Left at 500.
            mMain.Top = System.Windows.Forms.Cursor.Position.Y - posY
            mMain.Left = System.Windows.Forms.Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        drag = True
        posX = System.Windows.Forms.Cursor.Position.X - mMain.Left
        posY = System.Windows.Forms.Cursor.Position.Y - mMain.Top
    End Sub


    Private Sub pMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ComPort As String
        ComPort = My.Settings.Comm

        Dim NewPort = ""
        ' Only a purely numeric value is converted, so "3" becomes "COM3"; a value already like
        ' "COM3" is not numeric and is left alone.
        If IsNumeric(ComPort) Then
            NewPort = "COM" & ComPort
            Common.WriteSettings("Comm", NewPort)
        End If

    End Sub

    Private Sub lblPatternDesign_LabelClicked() Handles lblPatternDesign.LabelClicked
        mMain.LoadPage(mMain.States.PatternDesigner, Me)

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Select Case AddIndex
            Case 1
                pnAdds.BackgroundImage = My.Resources.tilebanner_fire
            Case 2
                pnAdds.BackgroundImage = My.Resources.tilebanner_fizzion
            Case 3
                pnAdds.BackgroundImage = My.Resources.tilebanner_ice

        End Select

        ' After image 3 the index reaches 4 and wraps straight back to 1, so the images cycle 1,
        ' 2, 3, 1.
        AddIndex += 1
        If AddIndex = 4 Then AddIndex = 1

    End Sub

    Private Sub lblSettings_LabelClicked() Handles lblSettings.LabelClicked
        mMain.LoadPage(mMain.States.Settings, Me)

    End Sub
    Private Sub lbl7DayPlanner_LabelClicked() Handles lbl7DayPlanner.LabelClicked
        mMain.LoadPage(mMain.States.SevenDayPlanner, Me)
    End Sub

    Private Sub DisplayMachineName()
        Dim mt As MachineFunctions.MachineAndModel
        MachineFunctions.GetMachine(CInt(My.Settings.MT))

        ' The MT setting is converted to an integer and cast to the machine enum; CInt throws if
        ' the setting is not numeric.
        Dim temp As Integer = CInt(My.Settings.MT)
        lblMachine.Text = MachineFunctions.EnumToMachineAndModelString(CType(temp, MachineFunctions.MachineAndModel))
        lblApplicationVersion.Text = "Version " & My.Application.Info.Version.ToString

        mt = CType(CInt(My.Settings.MT), MachineFunctions.MachineAndModel)
        ' The notice is hidden first, so it shows only for the two models tested below, even when
        ' this runs more than once.
        lblThoughtwareAlert.Visible = False
        If mt = MachineFunctions.MachineAndModel.WalkerF22A OrElse mt = MachineFunctions.MachineAndModel.FLEXF22A Then
            lblThoughtwareAlert.Visible = True
            lblThoughtwareAlert.Text = "Please call Tech Support to Upgrade to F22B"

        End If


    End Sub

    Private Sub lblPatternLibrary_LabelClicked() Handles lblPatternLibrary.LabelClicked
        ' Connectivity is checked first, so no browser is launched without a connection; the
        ' balloon tells the user why nothing opened.
        If Common.GotInternet() = False Then
            Common.doBalloon("Requires an Internet connection", 3)
            Return
        End If
        Try
            ' This opens the address with the system's default handler; any failure is shown in a
            ' balloon for 3 units instead of being thrown.
            Process.Start("http://patternlibrary.example/PatternLibrary.aspx")
        Catch ex As Exception
            Common.doBalloon("Unable to open the pattern library: " & ex.Message, 3)
        End Try
    End Sub

    Private Sub lblExit_LabelClicked() Handles lblExit.LabelClicked
        Common.CloseBradatix()
    End Sub

    Private Sub lblLibrary_LabelClicked() Handles lblLibrary.LabelClicked
        mMain.LoadPage(mMain.States.Library, Me)
    End Sub

    Private Sub lblTools_LabelClicked() Handles lblTools.LabelClicked
        mMain.LoadPage(mMain.States.Tools, Me)
    End Sub

    Private Sub lblCheckForUpdates_LabelClicked()
        UpdateController1.UpdateInteractive(Me)
    End Sub

    Private Sub lblApplicationVersion_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblApplicationVersion.LinkClicked
        'Shows the version text file
        Try
            ' Any error opening the version file, such as the file being absent, is swallowed, and
            ' nothing is shown to the user.
            Process.Start(Common.AppPath() & "VersionText.txt")
        Catch ex As Exception
        End Try

    End Sub
End Class
