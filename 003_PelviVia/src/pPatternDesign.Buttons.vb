' Handles the pattern design screen's startup, its menu buttons, and reading or sending a pattern
' to a numbered slot on the lane machine. When loading completes, a chart layout file opens into
' FpLane. LoadForm then reads the machine and model from My.Settings.MT, fills the micro-liter
' dropdowns, creates an empty PatternMicsPerLoad and queues the pattern to open. The read/send
' popup reuses one button, and its Text, "READ" or "SEND", picks the path that ReadWritePattern
' and ContinueWithReadWrite take. mSlot is the slot number that the plus/minus buttons change and
' that the PLC calls use. Results come back through mSender's events, which update the header
' through Invoke.
Imports System.IO
Imports DevExpress.XtraEditors
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Threading
Imports PelviVia.DMMicsPerLoad.MicsPerLoadDMValueFunctions
Imports Syncfusion.Windows.Forms


Partial Public Class pPatternDesign
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Called on the SEND path only after mPattern.Validate returns an empty string. Each
    ''' Forward... call gets mPattern.Forwards.Count and each Reverse... call gets
    ''' mPattern.Reverses.Count. For example, 3 forwards and 2 reverses pass 3 to every Forward call
    ''' and 2 to every Reverse call. All fourteen sizing calls run before the Add...Arrays calls.
    ''' </summary>
    Private Sub PopulatePatternArrays()
        'rewrites dm value arrays - 

        Dim ForwardCount As Integer = mPattern.Forwards.Count
        Dim ReverseCount As Integer = mPattern.Reverses.Count
        ForwardStartStopDMValueArray(ForwardCount)
        ReverseStartStopDMValueArray(ReverseCount)
        ForwardLoadDMValueArray(ForwardCount)
        ReverseLoadDMValueArray(ReverseCount)
        ForwardSpeedDMValueArray(ForwardCount)
        ReverseSpeedDMValueArray(ReverseCount)
        ForwardEndFootageDMValueArray(ForwardCount)
        ReverseEndFootageDMValueArray(ReverseCount)
        ForwardMicsPerLoadDMValueArray(ForwardCount)
        ReverseMicsPerLoadDMValueArray(ReverseCount)
        ForwardBufferSpeedDMValueArray(ForwardCount)
        ReverseBufferSpeedDMValueArray(ReverseCount)
        ForwardTankDMValueArray(ForwardCount)
        ReverseTankDMValueArray(ReverseCount)


        ' changes on each arraylist of dm values..... 
        AddStartStopArrays()
        AddLoadArrays()
        AddSpeedArrays()
        AddEndFootageArrays()
        AddMicsPerLoadArrays()
        AddBufferSpeedArrays()
        AddTankArrays()


        Select Case mModel
            Case MachineFunctions.MachineAndModel.WalkerF16
                '16LB
            Case MachineFunctions.MachineAndModel.WalkerF20
                '20LB
            Case MachineFunctions.MachineAndModel.WalkerF21
                '21LB
            Case MachineFunctions.MachineAndModel.WalkerF21A
                ' n 
            Case MachineFunctions.MachineAndModel.WalkerF15C
                ' 15C
            Case MachineFunctions.MachineAndModel.WalkerF22
                ' n
            Case MachineFunctions.MachineAndModel.WalkerF22A
                ' n

            Case MachineFunctions.MachineAndModel.WalkerF16A
                ' n 
            Case MachineFunctions.MachineAndModel.WalkerF22B
                ' n 
            Case MachineFunctions.MachineAndModel.WalkerF17
                '17LB
            Case MachineFunctions.MachineAndModel.WalkerF23
                '23LB
            Case MachineFunctions.MachineAndModel.WalkerF23A
                '23A


            Case MachineFunctions.MachineAndModel.WalkerF40
                ' 40LB
            Case MachineFunctions.MachineAndModel.WalkerF41
                ' 41LB            
            Case MachineFunctions.MachineAndModel.WalkerF41A

            Case MachineFunctions.MachineAndModel.WalkerF24
                ' 24lb
            Case MachineFunctions.MachineAndModel.WalkerF42
                '   42LB
            Case MachineFunctions.MachineAndModel.WalkerF25
                '  25LB
            Case MachineFunctions.MachineAndModel.WalkerF43
                ' 43LB
            Case MachineFunctions.MachineAndModel.WalkerF26
                ' 26lb
            Case MachineFunctions.MachineAndModel.WalkerF26A


            Case MachineFunctions.MachineAndModel.WalkerF26B
                ' n
            Case MachineFunctions.MachineAndModel.WalkerF43A
                '  43LB
            Case MachineFunctions.MachineAndModel.WalkerF26C
                ' n
            Case MachineFunctions.MachineAndModel.WalkerF27
                '27LB
            Case MachineFunctions.MachineAndModel.WalkerF44
                '  44LB
            Case MachineFunctions.MachineAndModel.WalkerF26D
                ' n
            Case MachineFunctions.MachineAndModel.WalkerF44A
                '   44LB
            Case MachineFunctions.MachineAndModel.WalkerF27A
                ' n copy of 16

            Case MachineFunctions.MachineAndModel.WalkerF45
                ' 45LB
            Case MachineFunctions.MachineAndModel.WalkerF45A
                ' n copy of 16


            Case MachineFunctions.MachineAndModel.FLEXF16
                '16LB - Flex
            Case MachineFunctions.MachineAndModel.FLEXF20
                '20LB - Flex
            Case MachineFunctions.MachineAndModel.FLEXF21
                '21LB - Flex
            Case MachineFunctions.MachineAndModel.FLEXF21A
                ' n - flex
            Case MachineFunctions.MachineAndModel.FLEXF15C
                ' n - flex
            Case MachineFunctions.MachineAndModel.FLEXF22
                ' n - flex
            Case MachineFunctions.MachineAndModel.FLEXF22A
                ' n - Flex

            Case MachineFunctions.MachineAndModel.FLEXF16A
                '16Alb - flex
            Case MachineFunctions.MachineAndModel.FLEXF22B
                ' n - Flex
            Case MachineFunctions.MachineAndModel.FLEXF17
                '17LB - Flex
            Case MachineFunctions.MachineAndModel.FLEXF23
                '23 - flex
            Case MachineFunctions.MachineAndModel.FLEXF23A
                '23A - flex


            Case MachineFunctions.MachineAndModel.FLEXF40
                ' 40LB - Flex
            Case MachineFunctions.MachineAndModel.FLEXF41
                ' 41 - flex
            Case MachineFunctions.MachineAndModel.FLEXF41A
                ' n - Flex
            Case MachineFunctions.MachineAndModel.FLEXF24
                ' 24 - flex
            Case MachineFunctions.MachineAndModel.FLEXF42
                '   42 - flex
            Case MachineFunctions.MachineAndModel.FLEXF25
                '  25 - flex
            Case MachineFunctions.MachineAndModel.FLEXF43
                ' 43 - flex
            Case MachineFunctions.MachineAndModel.FLEXF26
                '26 - flex
            Case MachineFunctions.MachineAndModel.FLEXF26A
                'flex 
            Case MachineFunctions.MachineAndModel.FLEXF26B
                ' n - Flex
            Case MachineFunctions.MachineAndModel.FLEXF43A
                '  43 - flex
            Case MachineFunctions.MachineAndModel.FLEXF26C
                ' n - Flex
            Case MachineFunctions.MachineAndModel.FLEXF27
                '27 - flex
            Case MachineFunctions.MachineAndModel.FLEXF44
                '  44 - flex
            Case MachineFunctions.MachineAndModel.FLEXF26D
                ' n - Flex
            Case MachineFunctions.MachineAndModel.FLEXF44A
                '   44A - flex
            Case MachineFunctions.MachineAndModel.FLEXF27A
                ' copy of 16
            Case MachineFunctions.MachineAndModel.FLEXF45
                ' 45 - flex
            Case MachineFunctions.MachineAndModel.FLEXF45A
                '   45A - flex

        End Select

    End Sub
    Public Sub AlwaysRuneMe()

    End Sub
    ''' <summary>
    ''' Shows the display text for the integer model code stored in My.Settings.MT. The result of
    ''' GetMachine here is not kept.
    ''' </summary>
    Private Sub DisplayMachineName()
        MachineFunctions.GetMachine(My.Settings.MT)
        Dim machineString As Integer = My.Settings.MT
        lblMachine.Text = MachineFunctions.EnumToMachineAndModelString(machineString)
    End Sub
    ''' <summary>
    ''' Runs LoadForm once the control has finished loading. Before that it opens one of two chart
    ''' layout files from Common.AppPath into FpLane, chosen by the HideOverheadGraphLines setting.
    ''' </summary>
    Private Sub pPatternDesign_LoadComplete() Handles Me.LoadComplete 'control loaded

        If My.Settings.HideOverheadGraphLines = True Then
            FpLane.Open(Common.AppPath & "OverheadChartWithOUTLInes.xml")
        Else
            FpLane.Open(Common.AppPath & "OverheadChartWithLInes.xml")
        End If
        ' Pending window messages are pumped, then the UI thread is blocked for 150 ms before
        ' LoadForm runs.
        Application.DoEvents()
        Thread.Sleep(150)
        LoadForm()
    End Sub
    ''' <summary>
    ''' mMachine and mModel are set here, before the model Select at the end of this method that
    ''' reads them.
    ''' </summary>
    Private Sub LoadForm()
        DisplayMachineName()
        C1Tab.SelectedTab = tbSettings
        mMachine = MachineFunctions.GetMachine(My.Settings.MT)
        mModel = CType(My.Settings.MT, MachineFunctions.MachineAndModel)

        ' Fills both dropdowns with 41 entries, 20 through 60 inclusive. Their Text is then set to
        ' the DefaultMicroLiters setting, whether or not that value is in the list.
        For i As Integer = 20 To 60
            drpFMicsPerLoad.Items.Add(i)
            drpRMicsPerLoad.Items.Add(i)
        Next
        drpFMicsPerLoad.Text = My.Settings.DefaultMicroLiters
        drpRMicsPerLoad.Text = My.Settings.DefaultMicroLiters
        ' mIsLoading is True only while the patterns dataset opens and the load screen combos are
        ' set up. It goes back to False after a fresh, empty PatternMicsPerLoad is assigned.
        mIsLoading = True
        Common.OpenPatternsDataset()
        SetLoadScreenCombos(2)

        mPattern = New PatternMicsPerLoad()
        mIsLoading = False

        ' Invoke runs LoadInitialSettings to completion before the next line. The BeginInvoke
        ' below does not wait.
        Invoke(LoadInitialSettings)
        ' The last or chosen pattern opens once the UI thread is free again, so LoadForm goes on
        ' laying out the form without waiting for it.
        BeginInvoke(LoadLastPattern)
        ' Shows the slot number that mSlot holds at load time. The plus and minus slot buttons
        ' keep this label in step afterwards.
        lblPatternNumber.Text = mSlot.ToString
        Application.DoEvents()
        ' Only Walker and FLEX machines reach the model check. Any other machine leaves the tank
        ' controls and grid layout as designed.
        Select Case mMachine
            Case MachineFunctions.Machine.Walker, MachineFunctions.Machine.FLEX
                Select Case mModel
                    ' For every listed model, row 10 of the settings grid is collapsed to height 0
                    ' and the tank A/B volume labels are shown. Any other Walker or FLEX model
                    ' instead hides the tank buttons and labels and collapses column 6 of both the
                    ' forward and reverse grids.
                    Case MachineFunctions.MachineAndModel.WalkerF16, MachineFunctions.MachineAndModel.WalkerF20, MachineFunctions.MachineAndModel.WalkerF21,
                         MachineFunctions.MachineAndModel.WalkerF21A, MachineFunctions.MachineAndModel.WalkerF22, MachineFunctions.MachineAndModel.WalkerF22A,
                         MachineFunctions.MachineAndModel.WalkerF16A, MachineFunctions.MachineAndModel.WalkerF22B, MachineFunctions.MachineAndModel.WalkerF17,
                         MachineFunctions.MachineAndModel.WalkerF23, MachineFunctions.MachineAndModel.WalkerF23A, MachineFunctions.MachineAndModel.WalkerF40,
                         MachineFunctions.MachineAndModel.WalkerF41, MachineFunctions.MachineAndModel.WalkerF41A, MachineFunctions.MachineAndModel.WalkerF24,
                         MachineFunctions.MachineAndModel.WalkerF42, MachineFunctions.MachineAndModel.WalkerF25, MachineFunctions.MachineAndModel.WalkerF43,
                         MachineFunctions.MachineAndModel.WalkerF26, MachineFunctions.MachineAndModel.WalkerF26A, MachineFunctions.MachineAndModel.WalkerF26B,
                         MachineFunctions.MachineAndModel.WalkerF43A, MachineFunctions.MachineAndModel.WalkerF26C, MachineFunctions.MachineAndModel.WalkerF27,
                         MachineFunctions.MachineAndModel.WalkerF44, MachineFunctions.MachineAndModel.WalkerF26D, MachineFunctions.MachineAndModel.WalkerF44A,
                         MachineFunctions.MachineAndModel.WalkerF27A, MachineFunctions.MachineAndModel.WalkerF45, MachineFunctions.MachineAndModel.WalkerF45A,
                         MachineFunctions.MachineAndModel.FLEXF16, MachineFunctions.MachineAndModel.FLEXF20, MachineFunctions.MachineAndModel.FLEXF21,
                         MachineFunctions.MachineAndModel.FLEXF21A, MachineFunctions.MachineAndModel.FLEXF22, MachineFunctions.MachineAndModel.FLEXF22A,
                         MachineFunctions.MachineAndModel.FLEXF16A, MachineFunctions.MachineAndModel.FLEXF22B, MachineFunctions.MachineAndModel.FLEXF17,
                         MachineFunctions.MachineAndModel.FLEXF23, MachineFunctions.MachineAndModel.FLEXF23A, MachineFunctions.MachineAndModel.FLEXF40,
                         MachineFunctions.MachineAndModel.FLEXF41, MachineFunctions.MachineAndModel.FLEXF41A, MachineFunctions.MachineAndModel.FLEXF24,
                         MachineFunctions.MachineAndModel.FLEXF42, MachineFunctions.MachineAndModel.FLEXF25, MachineFunctions.MachineAndModel.FLEXF43,
                         MachineFunctions.MachineAndModel.FLEXF26, MachineFunctions.MachineAndModel.FLEXF26A, MachineFunctions.MachineAndModel.FLEXF26B,
                         MachineFunctions.MachineAndModel.FLEXF43A, MachineFunctions.MachineAndModel.FLEXF26C, MachineFunctions.MachineAndModel.FLEXF27,
                         MachineFunctions.MachineAndModel.FLEXF44, MachineFunctions.MachineAndModel.FLEXF26D, MachineFunctions.MachineAndModel.FLEXF44A,
                         MachineFunctions.MachineAndModel.FLEXF27A, MachineFunctions.MachineAndModel.FLEXF45, MachineFunctions.MachineAndModel.FLEXF45A
                        grdSettings.ActiveSheet.Rows(10).Height = 0

                        lblTankALabel.Visible = True
                        lblTankAVol.Visible = True
                        lblTankBLabel.Visible = True
                        lblTankBVol.Visible = True

                    Case Else
                        btnFTank.Visible = False
                        btnRTank.Visible = False
                        lblFTank.Visible = False
                        lblRTank.Visible = False
                        fpForward.ActiveSheet.Columns(6).Width = 0
                        FpReverse.ActiveSheet.Columns(6).Width = 0
                End Select

        End Select

    End Sub
    ''' <summary>
    ''' The string "None" in LastPatternOpened means no pattern to reopen, so the user picks one
    ''' from PopPatternList. An empty SelectedPattern opens nothing. In the first branch
    ''' mPatternPath is assigned after the open, so it still holds its earlier value while
    ''' OpenPatternFromDropDown runs.
    ''' </summary>
    Private Sub LoadPatternOnFormOpen()
        Dim lastname As String = My.Settings.LastPatternOpened
        If lastname <> "None" Then
            OpenPatternFromDropDown(lastname)
            mPatternPath = lastname
        Else
            Dim p As New PopPatternList
            p.ShowDialog()
            If p.SelectedPattern <> "" Then
                mPatternPath = p.SelectedPattern
                OpenPatternFromDropDown(mPatternPath)
            End If
        End If

    End Sub
    Private Sub btnReports_Click(sender As Object, e As EventArgs) Handles btnReports.Click
        msg = "Run Report? "
        ' Any answer other than No runs the report.
        If Common.DoQuestionBalloon(msg, "OK") <> DialogResult.No Then
            DoStandardReport()
        End If
    End Sub
    ' SET THE MOUSE OVER EVENT FOR EACH OF THE LABELS TO MAKE THEM INDICATE TO THE USER WHICH BUTTON THEY ARE MOVING OVER 
    Private Sub MenuButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnFile.MouseEnter, btnRead.MouseEnter, btnSend.MouseEnter, btnReports.MouseEnter, btnDesignHelp.MouseEnter
        ' CType throws if sender is not a LabelControl, so every control in the Handles list must
        ' be one. Hovering grows the text to 18 pt bold, and leaving (below) restores 14 pt bold.
        Dim senderLabel As LabelControl = CType(sender, LabelControl)
        senderLabel.Font = HoverFont(senderLabel.Font.FontFamily, 18, FontStyle.Bold)
    End Sub
    Private Sub MenuButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnFile.MouseLeave, btnRead.MouseLeave, btnSend.MouseLeave, btnReports.MouseLeave, btnDesignHelp.MouseLeave
        Dim senderLabel As LabelControl = CType(sender, LabelControl)
        senderLabel.Font = HoverFont(senderLabel.Font.FontFamily, 14, FontStyle.Bold)
    End Sub
    ''' <summary>
    ''' The name in lblPatternName is copied into mPattern before Validate, and deletion is offered
    ''' only when Validate returns an empty string. Unlike the report prompt, only an explicit Yes
    ''' goes ahead.
    ''' </summary>
    Private Sub DeletePattern()
        mPattern.Pattern = lblPatternName.Text
        Dim s As String = mPattern.Validate
        If s = "" Then
            Dim n As DialogResult = Common.DoQuestionBalloon("Are you sure you want to delete this pattern?" & Chr(13) & "( it will be erased from your computer", "OK")
            If n = Windows.Forms.DialogResult.Yes Then
                If mPattern IsNot Nothing Then
                    ' The file is deleted only if it exists. LastPatternOpened is reset to "None"
                    ' so the next load shows the pattern list instead of reopening it.
                    If File.Exists(mPattern.Path) Then
                        File.Delete(mPattern.Path)
                        My.Settings.LastPatternOpened = "None"
                    End If
                End If
                ' After a Yes, the screen is reset to a new pattern whether or not a file was
                ' found and deleted.
                NewPattern("New Pattern")
            End If
        Else
            Common.doBalloon("Pattern Incomplete", 5)
        End If
    End Sub
    'FILE OPTIONS
    Private Sub FileButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnCancelReadSend.MouseEnter, btnReadPattern.MouseEnter
        ' File popup buttons grow to 12 pt on hover and return to 10 pt on leave, without setting
        ' a font style.
        Dim senderLabel As LabelControl = CType(sender, LabelControl)
        senderLabel.Font = HoverFont(senderLabel.Font.FontFamily, 12)
    End Sub
    Private Sub FileButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnCancelReadSend.MouseLeave, btnReadPattern.MouseLeave
        Dim senderLabel As LabelControl = CType(sender, LabelControl)
        senderLabel.Font = HoverFont(senderLabel.Font.FontFamily, 10)
    End Sub
    Private Sub PlusMinusButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnPlus1.MouseEnter, btnPlus10.MouseEnter, btnMinus10.MouseEnter, btnMinus1.MouseEnter
        ' The slot step buttons grow to 24 pt on hover and return to 20 pt on leave.
        Dim senderLabel As LabelControl = CType(sender, LabelControl)
        senderLabel.Font = HoverFont(senderLabel.Font.FontFamily, 24)
    End Sub
    Private Sub PlusMinusButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnPlus10.MouseLeave, btnPlus1.MouseLeave, btnMinus10.MouseLeave, btnMinus1.MouseLeave
        Dim senderLabel As LabelControl = CType(sender, LabelControl)
        senderLabel.Font = HoverFont(senderLabel.Font.FontFamily, 20)
    End Sub
    Private Sub EnableDisableGridSettings()
        grdSettings.Enabled = True
    End Sub
    Private Sub btnFile_Click(sender As Object, e As EventArgs) Handles btnFile.Click
        ' FileMenu is shown modally, so FileSelection and ThisPatternName are read only after the
        ' dialog closes.
        Dim fileMenuDialog As FileMenu = New FileMenu(lblPatternName.Text)
        fileMenuDialog.ShowDialog()

        Select Case fileMenuDialog.FileSelection
            Case Common.FileSelectionEnum.NewPattern
                NewPattern()
            Case Common.FileSelectionEnum.OpenPattern
                OpenPattern()
            Case Common.FileSelectionEnum.SavePattern
                ' For Save and Save As, the name from the dialog is written into lblPatternName
                ' before the save call. Every other selection leaves the label unchanged.
                lblPatternName.Text = fileMenuDialog.ThisPatternName
                SavePattern(True)
            Case Common.FileSelectionEnum.SaveAsPattern
                lblPatternName.Text = fileMenuDialog.ThisPatternName
                SavePatternAs()
            Case Common.FileSelectionEnum.DeletePattern
                DeletePattern()
        End Select
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        'DISPLAY SEND POP UP - 
        PopReadSendPattern.ParentControl = btnSend
        PopReadSendPattern.ShowPopup(Point.Empty)
        lblReadWrite.Text = "Send Pattern to Slot"
        btnReadPattern.Text = "SEND"
    End Sub
    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        'DISPLAY READ POP UP -
        PopReadSendPattern.ParentControl = btnRead
        PopReadSendPattern.ShowPopup(Point.Empty)
        lblReadWrite.Text = "Read Pattern From Slot"
        btnReadPattern.Text = "READ"

    End Sub

    'HANDLES THE BUTTONS IN THE READ/WRITE SLOT CHOOSER - 
    Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
        ' The lowest slot is 1, so a step down from 1 does nothing.
        If mSlot = 1 Then
            Exit Sub
        End If
        mSlot -= 1
        lblPatternNumber.Text = mSlot.ToString
    End Sub

    Private Sub btnMinus10_Click(sender As Object, e As EventArgs) Handles btnMinus10.Click
        ' Runs only for slot 11 or above, so the slot never drops below 1. For example, 11 goes to
        ' 1, while 10 stays at 10.
        If mSlot < 11 Then
            Exit Sub
        End If
        mSlot -= 10
        lblPatternNumber.Text = mSlot.ToString
    End Sub

    Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click
        ' The highest slot is 30, so a step up from 30 does nothing.
        If mSlot >= 30 Then
            Exit Sub
        End If
        mSlot += 1
        lblPatternNumber.Text = mSlot.ToString
    End Sub
    Private Sub btnPlus10_Click(sender As Object, e As EventArgs) Handles btnPlus10.Click
        ' Runs only for slots up to 20, so the highest result is 30. For example, 20 goes to 30,
        ' while 21 stays at 21.
        If mSlot >= 21 Then
            Exit Sub
        End If
        If mSlot >= 30 Then
            Exit Sub
        End If
        mSlot += 10
        lblPatternNumber.Text = mSlot.ToString
    End Sub
    Private Sub btnCancelReadSend_Click(sender As Object, e As EventArgs) Handles btnCancelReadSend.Click
        PopReadSendPattern.HidePopup()
    End Sub
    Private Sub lblReadClose_Click(sender As Object, e As EventArgs) Handles lblReadClose.Click
        PopReadSendPattern.HidePopup()
    End Sub


    Private Sub btnReadPattern_Click(sender As Object, e As EventArgs) Handles btnReadPattern.Click
        ' The popup is hidden before the read or write starts, so its confirmation balloons appear
        ' without it.
        PopReadSendPattern.HidePopup()
        ReadWritePattern()
    End Sub
    ''' <summary>
    ''' Asks mSender to read from the PLC, blocks 150 ms, then reports the
    ''' mSender.PLC_MatchesBradatix flag.
    ''' </summary>
    Private Function PLC_Matches_Bradatix() As Boolean
        mSender.ReadThoughtware()
        Thread.Sleep(150)
        If mSender.PLC_MatchesBradatix = True Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub ReadWritePattern()

        'open Ethernet to PLC socket -
        Try
            Application.DoEvents()
            ' mSender is created only while it is Nothing. Later reads and sends reuse it with the
            ' mModel it was built with. If construction fails, a balloon with the exception
            ' message is shown and nothing is read or sent.
            If IsNothing(mSender) Then
                mSender = New PatternReadWritePLCTC(mModel)
            End If

        Catch ex As Exception
            Common.doBalloon("No Connection, Check Settings: " & ex.Message, 5)
            Exit Sub
        End Try

        'READ TRI MICS - MUST BE OPPOSITE TANK - 
        If btnReadPattern.Text = "READ" Then
            msg = "Read from slot #" & lblPatternNumber.Text & " to current display?"
            If Common.DoQuestionBalloon(msg, "OK") <> DialogResult.No Then
                ' When CheckChanged() returns False, the read goes ahead only if OpenNextPattern
                ' returns True.
                If CheckChanged() Then
                    ReadPattern(mSlot)
                Else
                    If OpenNextPattern Then
                        ReadPattern(mSlot)
                    End If
                End If
            End If
        ElseIf btnReadPattern.Text = "SEND" Then
            ' The pattern is sent only if the user does not answer No and Validate returns an
            ' empty string. The slot label text is stored in Common.DownloadSlot so that
            ' mSender_PatternSent can record it once the PLC confirms the write.
            msg = "Send " & Trim(mPattern.Pattern)
            If Common.DoPatternQuestionBalloon(msg, "OK", lblPatternNumber.Text) <> DialogResult.No Then
                If mPattern.Validate = "" Then
                    ' The DM value arrays are rebuilt from the current mPattern just before the
                    ' write, so they match what is being sent.
                    PopulatePatternArrays()
                    Common.DownloadSlot = lblPatternNumber.Text
                    SendPattern(mSlot)
                Else
                    Common.doBalloon("Pattern Error", -1)
                End If

            End If
        End If

    End Sub
    ''' <summary>
    ''' A True result runs the same READ or SEND flow again through ContinueWithReadWrite. A False
    ''' result shows a balloon only when the version check flag is False. Otherwise it does nothing.
    ''' </summary>
    Private Sub mSender_ContinueReadWrite(ContinueProcess As Boolean) Handles mSender.ContinueReadWrite

        Select Case ContinueProcess
            Case True
                'read - are data sums correct? 
                ContinueWithReadWrite()
            Case False
                'write - data sum is different on read on original write.........start reading pattern .
                If mSender.PLC_MatchesBradatix = False Then
                    Common.doBalloon("PLC version set in BRADATIX and PLC Version in Lane Machine do not match", 5)
                End If

        End Select
    End Sub
    ''' <summary>
    ''' Repeats the READ and SEND branches of ReadWritePattern line for line. A change to either
    ''' flow needs to be made in both places.
    ''' </summary>
    Private Sub ContinueWithReadWrite()
        'READ TRI MICS - MUST BE OPPOSITE TANK - 
        If btnReadPattern.Text = "READ" Then
            msg = "Read from slot #" & lblPatternNumber.Text & " to current display?"
            If Common.DoQuestionBalloon(msg, "OK") <> DialogResult.No Then
                If CheckChanged() Then
                    ReadPattern(mSlot)
                Else
                    If OpenNextPattern Then
                        ReadPattern(mSlot)
                    End If
                End If
            End If
        ElseIf btnReadPattern.Text = "SEND" Then
            msg = "Send " & Trim(mPattern.Pattern)
            If Common.DoPatternQuestionBalloon(msg, "OK", lblPatternNumber.Text) <> DialogResult.No Then
                If mPattern.Validate = "" Then
                    PopulatePatternArrays()
                    Common.DownloadSlot = lblPatternNumber.Text
                    SendPattern(mSlot)
                Else
                    Common.doBalloon("Pattern Error", -1)
                End If
            End If
        End If
    End Sub
    Private Sub SendPattern(slot As Integer)
        ' Invoke marshals each header change onto the control's thread and waits for it.
        Invoke(New MethodInvoker(Sub() Header.Title = "Sending Pattern........"))
        Invoke(New MethodInvoker(Sub() Header.HeaderForeColor = Color.Lime))
        Try
            ' On success the header keeps its sending state until mSender raises PatternSent,
            ' GotError or PatternTimedOut. An exception here restores the header at once.
            mSender.OmronWritePattern(slot, mPattern)
        Catch ex As Exception
            Common.doBalloon("No Connection, Check Settings", 5)
            Invoke(New MethodInvoker(Sub() Header.Title = "PATTERN DESIGN"))
            Invoke(New MethodInvoker(Sub() Header.HeaderForeColor = Color.White))
        End Try

    End Sub
    Private Sub ReadPattern(slot As Integer)
        Invoke(New MethodInvoker(Sub() Header.Title = "Reading Pattern........"))
        Invoke(New MethodInvoker(Sub() Header.HeaderForeColor = Color.Lime))
        Try
            ' If this call throws, a connection balloon is shown. On success, mSender_GotPattern
            ' restores the header when the pattern arrives.
            mSender.OmronReadPattern(slot)
        Catch ex As Exception
            Common.doBalloon("No Connection, Check Settings", 5)
        End Try
    End Sub
    ''' <summary>
    ''' Shows mSender's message and puts the header back to its normal title and colour. The Invoke
    ''' calls let this work whichever thread raises the event.
    ''' </summary>
    Private Sub mSender_GotError(msg As String) Handles mSender.GotError
        Common.doBalloon(msg, 5)
        Invoke(New MethodInvoker(Sub() Header.Title = "PATTERN DESIGN"))
        Invoke(New MethodInvoker(Sub() Header.HeaderForeColor = Color.White))
    End Sub
    'set mpattern on read complete
    Private Sub mSender_GotPattern(pattern As PatternMicsPerLoad, slot As Integer) Handles mSender.GotPattern
        ' The pattern read from the PLC replaces mPattern outright, and mChanged is set to True.
        ' The grid, header and reload steps then run on the UI thread in the order shown.
        mPattern = pattern
        mChanged = True
        Invoke(New MethodInvoker(Sub() grdSettings.Enabled = True))
        Invoke(New MethodInvoker(Sub() Header.Title = "PATTERN DESIGN"))
        Invoke(New MethodInvoker(Sub() Header.HeaderForeColor = Color.White))
        Invoke(mReloadPattern)
        Invoke(mEnableGrid)
    End Sub
    Private Sub mSender_PatternSent() Handles mSender.PatternSent

        'PUT THE PATTERN NAME AND DOWNLOAD DATE INTO THE DOWNLOAD DATABASE
        Invoke(New MethodInvoker(Sub() Header.Title = "PATTERN DESIGN"))
        Invoke(New MethodInvoker(Sub() Header.HeaderForeColor = Color.White))
        Common.doBalloon("Download Complete!", 3)
        ' Records the slot saved in Common.DownloadSlot with the current pattern name and today's
        ' date. CDate parses the short date string back using the current culture, so the stored
        ' value carries no time of day.
        Common.AddDownloadedPattern(Common.DownloadSlot, lblPatternName.Text, CDate(DateTime.Today.ToShortDateString))


    End Sub
    Private Sub mSender_PatternTimedOut() Handles mSender.PatternTimedOut
        ' Only the title is reset here. The header colour set by SendPattern or ReadPattern stays
        ' as it was.
        Invoke(New MethodInvoker(Sub() Header.Title = "PATTERN DESIGN"))
        'In case sender exits and User still wants to try.....
        Common.doBalloon("Connection Timed out, Pattern Design", 3)
    End Sub
    Private Sub lblOpen_Click(sender As Object, e As EventArgs) Handles lblOpen.Click
        ' Uses the same pick-and-open steps as LoadPatternOnFormOpen when no last pattern is
        ' stored. An empty SelectedPattern leaves the current pattern open.
        Dim img As New PopPatternList
        img.ShowDialog()
        If img.SelectedPattern <> "" Then
            mPatternPath = img.SelectedPattern
            OpenPatternFromDropDown(mPatternPath)
        End If
    End Sub

    Private Sub btnDesignHelp_Click(sender As Object, e As EventArgs) Handles btnDesignHelp.Click
        Dim d As New DesignHelp
        ' The help window is shown without blocking, then set TopMost so it stays above the
        ' application's other windows.
        d.Show()
        d.TopMost = True
    End Sub

End Class
