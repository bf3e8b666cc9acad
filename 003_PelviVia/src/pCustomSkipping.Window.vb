Imports System.IO

Partial Public Class pCustomSkipping
    Inherits DevExpress.XtraEditors.XtraUserControl

    Private WithEvents mOmron As FINSHostLinkCom

    ' One row per move of the skip pattern: Lanes ("3-5"), Value (step #7 pulses), Inches and
    ' Centimeter, the layout pGlobalLaneToLaneAdjustments uses for step #7.
    Private dsLeftToRight As New DataSet
    Private dsRightToLeft As New DataSet
    ' Rows taken off the end of the pattern by the minus button, put back by the plus button.
    Private RemovedLeftToRight As New Stack(Of Object())
    Private RemovedRightToLeft As New Stack(Of Object())

    Private LanesInCenter As Integer = CInt(My.Settings.Lanes)
    ' "L" or "R" once a direction is chosen.
    Private Direction As String = ""

    ' Inferred: this page sets step #7 only ("Step #7 Straight Forward"), so it uses the step #7
    ' words pStandardSkipping and pGlobalLaneToLaneAdjustments use: left to right from D8880, one
    ' word per lane, right to left in the 90 words from D8969, last word first. That sending here
    ' overwrites what Standard Skipping sends is what pWalkSettings' warning tells of.
    Private Const LeftToRightStep7 As Integer = 8880
    Private Const RightToLeftStep7 As Integer = 8969
    ' Inferred: the default folders, named like LaneToLaneLR/RL and GlobalSkipLaneToLaneLR/RL.
    Private Const LeftToRightFolder As String = "CustomSkipLaneToLaneLR"
    Private Const RightToLeftFolder As String = "CustomSkipLaneToLaneRL"
    ' The lowest step #7 value, ShortCenterPos of pGlobalLaneToLaneAdjustments. A skip adds moves
    ' together, so the highest is what one BCD word holds rather than its 365 (inferred).
    Private Const MinPulses As Integer = 40
    Private Const MaxPulses As Integer = 9999

    Dim drag As Boolean
    Dim posX As Integer
    Dim posY As Integer

#Region "Header and Menus"

    Private Sub KillOmron()
        If mOmron IsNot Nothing Then
            mOmron.Dispose()
            mOmron = Nothing
        End If
    End Sub

    Private Sub Header_BackRequest(ByVal sender As Object, ByVal e As EventArgs) Handles Header.BackRequest
        KillOmron()
        mMain.LoadPage(mMain.States.WalkSettings, Me)
    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        CloseBradatix()
    End Sub

    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp, Header.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove, Header.MouseMove
        If drag Then
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown, Header.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub

    Private Sub mnuFile_DropDownClosed(sender As Object, e As EventArgs) Handles mnuFile.DropDownClosed
        mnuFile.ForeColor = Color.White
    End Sub

    Private Sub mnuFile_DropDownOpened(sender As Object, e As EventArgs) Handles mnuFile.DropDownOpened
        mnuFile.ForeColor = Color.Black
    End Sub

    Private Sub mnuSend_DropDownClosed(sender As Object, e As EventArgs) Handles mnuSend.DropDownClosed
        mnuSend.ForeColor = Color.White
    End Sub

    Private Sub mnuSend_DropDownOpened(sender As Object, e As EventArgs) Handles mnuSend.DropDownOpened
        mnuSend.ForeColor = Color.Black
    End Sub

    Private Sub LabelButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnPlus1.MouseEnter, btnMinus1.MouseEnter, btnPlus10.MouseEnter, btnMinus10.MouseEnter, btnPlus1All.MouseEnter, btnMinus1All.MouseEnter, btnPlus10All.MouseEnter, btnMinus10All.MouseEnter, btnSkip1Lane.MouseEnter, btnSkip1Pair.MouseEnter, btnLeftToRight.MouseEnter, btnRightToLeft.MouseEnter, btnHelp.MouseEnter, btnCloseHelp.MouseEnter
        Dim ctl As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        ctl.Font = HoverFont(ctl.Font.FontFamily, 20)
    End Sub

    Private Sub LabelButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnPlus1.MouseLeave, btnMinus1.MouseLeave, btnPlus10.MouseLeave, btnMinus10.MouseLeave, btnPlus1All.MouseLeave, btnMinus1All.MouseLeave, btnPlus10All.MouseLeave, btnMinus10All.MouseLeave, btnSkip1Lane.MouseLeave, btnSkip1Pair.MouseLeave, btnLeftToRight.MouseLeave, btnRightToLeft.MouseLeave, btnHelp.MouseLeave, btnCloseHelp.MouseLeave
        Dim ctl As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        ctl.Font = HoverFont(ctl.Font.FontFamily, 16)
    End Sub

#End Region

#Region "Load, Help and Omron"

    Public Sub AlwaysRunMe()
    End Sub

    Private Sub InitializeOmron()
        If IsNothing(mOmron) Then
            mOmron = New FINSHostLinkCom
            mOmron.BaudRate = 115200
            Select Case My.Settings.PortStatus
                Case 0 'Serial
                    mOmron.DataBits = 7
                    mOmron.Parity = IO.Ports.Parity.Even
                    mOmron.StopBits = IO.Ports.StopBits.Two
                Case 1 'Ethernet
                    mOmron.DataBits = 8
                    mOmron.Parity = IO.Ports.Parity.None
                    mOmron.StopBits = IO.Ports.StopBits.One
            End Select
            mOmron.PortName = My.Settings.Comm
            mOmron.TreatDataAsHex = True
            mOmron.AsyncMode = True
            mOmron.SynchronizingObject = Me
        End If
    End Sub

    Private Sub pCustomSkipping_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Not Directory.Exists(AppPath() & LeftToRightFolder) Then
            Directory.CreateDirectory(AppPath() & LeftToRightFolder)
        End If
        If Not Directory.Exists(AppPath() & RightToLeftFolder) Then
            Directory.CreateDirectory(AppPath() & RightToLeftFolder)
        End If

        HelpText()
        BuildGrid("L")
        BuildGrid("R")
        SetDirection("")

        ' The grids are built again for the lane count the PLC holds when its reply comes.
        InitializeOmron()
        mOmron.ReadAny("D23304", 1)
    End Sub

    Private Sub HelpText()
        lblHelp1.Text = "Before using Custom Skipping, go to Standard Skipping, read both directions and save them to files. Sending here overwrites the Step #7 values Standard Skipping uses, and those files are how you go back." & vbCr & vbCr &
                        "Choose a direction by pressing either [Left To Right] or [Right To Left]. The direction you have chosen will turn yellow and its Step #7 values are read from the machine, or Open a previously Saved Skip Pattern." & vbCr & vbCr &
                        "Press on this text for the next page."
        lblHelp2.Text = "Each row is one move of the machine from lane to lane. Use [Next] and [Previous] to choose a row." & vbCr & vbCr &
                        "[Skip 1 Lane] makes the chosen row travel past one more lane, [Skip 1 Pair] past two more. The moves are joined and their Step #7 values added together." & vbCr & vbCr &
                        "[-] and [+] beside Number of Lanes in Skip Pattern take the last lane off the pattern and put it back."
        lblHelp3.Text = "Edit Row changes the Step #7 value of the chosen row, Edit All changes every row. Values stay at " & MinPulses & " or more." & vbCr & vbCr &
                        "Send the pattern to the machine with the Send menu, and save it to a file. The default folders are " & LeftToRightFolder & " and " & RightToLeftFolder & " inside this applications folder."
        lblWarning.Text = "Skip 1 Lane and Skip 1 Pair join the chosen row with the next one or two. READ HELP FIRST."
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Tab.SelectedIndex = 0
        pnHelp.Width = 604
        pnHelp.BringToFront()
    End Sub

    Private Sub btnCloseHelp_Click(sender As Object, e As EventArgs) Handles btnCloseHelp.Click
        pnHelp.Width = 0
    End Sub

    ''' <summary>
    ''' The help has no Next or Back buttons: a click on a page's text turns to the next page, and
    ''' the last page turns back to the first, where Close is.
    ''' </summary>
    Private Sub lblHelp_Click(sender As Object, e As EventArgs) Handles lblHelp1.Click, lblHelp2.Click, lblHelp3.Click
        Tab.SelectedIndex = (Tab.SelectedIndex + 1) Mod 3
    End Sub

    Private Sub mOmron_ComError(ByVal sender As Object, ByVal e As PlcComErrorEventArgs) Handles mOmron.ComError
        doBalloon("Disconnected Mode.", 3)
    End Sub

#End Region

End Class
