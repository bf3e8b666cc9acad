''' <summary>
''' Shows and edits the global settings of one of 30 lane machine pattern slots in a grid, and
''' writes them back to the current slot or copies one value to all 30 slots. LoadForm reads the
''' machine type from My.Settings and picks the machine family. It then creates the matching Walker
''' or FLEX reader/writer and asks it to read slot 1. The reader answers through the GotSettings,
''' GotPatternName, AllSettingsSent and GotError events, whose handlers update the controls through
''' Invoke. Selecting a grid row opens an editor for that row, writes the result into the grid and
''' stores a row code in SelectedDM, which the send-to-all-30 button then uses.
''' </summary>
Public Class pPatternGlobalSettings

    Private Event AfterLoad()
    Private Event LoadCompleted()
    ''' <summary>
    ''' Machine family returned by MachineFunctions.GetMachine in LoadForm. Every handler below
    ''' branches on it to choose the Walker or the FLEX reader, row editor, help text and send
    ''' routine. A value that is neither Walker nor FLEX makes all of those branches do nothing.
    ''' </summary>
    Private mMachine As MachineFunctions.Machine
    ''' <summary>
    ''' The raw MT setting cast to the model enum. It is only tested to hide grid row 11 for five
    ''' FLEX models, both in LoadForm and again after each rebinding in GotSettings.
    ''' </summary>
    Private mModel As MachineFunctions.MachineAndModel
    Private mCleanerVolPercent As Integer = 1
    Private mCleanerRatioMainValue As Integer = 2
    Private mCleanerRatioBackEndVal As Integer
    Private mCleanerRatioMainValueText As String
    Private mCleanerRatioBackEndValText As String
    Private mCleanerMixBackEndDistance As Integer = 50
    Private mTankSelection As Integer = 4
    ''' <summary>
    ''' Set once from My.Settings when the control is built and read again at the start of LoadForm,
    ''' so a setting changed between loads applies on the next load. It decides which cleaner rows
    ''' of the grid are visible.
    ''' </summary>
    Dim CleanerUpgrade As Boolean = My.Settings.CleanerUpgrade
    Dim VariableBuff As Boolean = My.Settings.VariableBuff
#Region " Walker "

    ''' <summary>
    ''' Created in LoadForm only when mMachine is Walker, and otherwise stays Nothing. Any code that
    ''' uses it must therefore sit under a Walker branch. Being WithEvents, its GotSettings,
    ''' GotPatternName, AllSettingsSent and GotError events reach the shared handlers at the end of
    ''' the class.
    ''' </summary>
    WithEvents mAllSettingsWalker As PatternGlobalSettingsReadWriteWalker
#End Region

#Region " FLEX / ION "
    ''' <summary>
    ''' The FLEX counterpart of mAllSettingsWalker, created in LoadForm only for FLEX machines. It
    ''' raises the same four events into the same shared handlers.
    ''' </summary>
    WithEvents mAllSettingsFlex As PatternGlobalSettingsReadWriteFlex
#End Region

    ''' <summary>
    ''' Only builds the designer controls. No machine data is read until the Load event runs
    ''' LoadForm.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Calls KillOmron on whichever reader exists, then clears that field. The IsNothing checks let
    ''' this run when only one reader, or none, was created. Clearing the fields makes a second call
    ''' do nothing. Because the fields are WithEvents, assigning Nothing also detaches the event
    ''' handlers from the old reader, so late events from it no longer reach this page.
    ''' </summary>
    Private Sub KillOmron()
        If Not IsNothing(mAllSettingsFlex) Then
            mAllSettingsFlex.KillOmron()
            mAllSettingsFlex = Nothing
        End If
        If Not IsNothing(mAllSettingsWalker) Then
            mAllSettingsWalker.KillOmron()
            mAllSettingsWalker = Nothing
        End If
    End Sub
    ''' <summary>
    ''' KillOmron runs before navigation, so the reader and its event links are dropped before
    ''' mMain.LoadPage shows the oil patterns page (it passes Me as the page being left).
    ''' </summary>
    Private Sub Header_BackRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.BackRequest
        KillOmron()
        mMain.LoadPage(mMain.States.OilPatterns, Me)
    End Sub

    Private Sub CloseBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
        CloseBradatix()
    End Sub

    ''' <summary>
    ''' Only Maximized is tested. Normal and also Minimized both go to Maximized, and only a
    ''' maximized window returns to Normal.
    ''' </summary>
    Private Sub MaxBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.MaximizeRequest
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' True between a mouse down and mouse up on the header or on the page background. While it is
    ''' set, MouseMove drags mMain around the screen.
    ''' </summary>
    Private drag As Boolean
    ''' <summary>
    ''' Cursor offset from mMain's top-left corner, taken at mouse down, so the window keeps the
    ''' same grip point while it is dragged.
    ''' </summary>
    Private posX, posY As Integer
    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Header.MouseUp, Me.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Moves mMain so the cursor keeps the offset stored at mouse down. Example: pressing at screen
    ''' X 500 with mMain.Left 100 stores posX 400, and moving the cursor to X 650 sets Left to 250.
    ''' Both the cursor and mMain.Left/Top are in screen coordinates, which is why Cursor.Position
    ''' is used rather than e.Location. The cursor shape is reset to Default on every move, dragging
    ''' or not.
    ''' </summary>
    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Header.MouseMove, Me.MouseMove
        If drag Then
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Records the grab offset in screen coordinates. The header and the page's own MouseDown both
    ''' start a drag, and either MouseUp ends it.
    ''' </summary>
    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Header.MouseDown, Me.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub

    Public Sub AlwaysRunMe()

    End Sub

    ''' <summary>
    ''' Runs LoadForm each time the Load event fires. All reading and grid setup happens there.
    ''' </summary>
    Private Sub pPatternGlobalSettings_Load(ByVal sender As Object,
                                           ByVal e As EventArgs) Handles Me.Load
        LoadForm()
    End Sub
    ''' <summary>
    ''' Sets up the page for the configured machine. It refreshes the two settings flags, resets the
    ''' slot to 1, derives the machine and model from MT, hides model-specific rows, creates the
    ''' matching reader and requests slot 1. The slot label is set before the read because every
    ''' read and send call takes its slot number from lblPatternNumber.Text.
    ''' </summary>
    Private Sub LoadForm()
        CleanerUpgrade = My.Settings.CleanerUpgrade
        VariableBuff = My.Settings.VariableBuff
        ' MT as an integer, used below for the machine label. CInt throws if MT cannot be
        ' converted, and then no reader is created.
        Dim mt As Integer = CInt(My.Settings.MT)

        ' Every load starts at slot 1. The plus and minus buttons keep mSlot within 1 to 30, and
        ' lblPatternNumber always mirrors it.
        mSlot = 1
        lblPatternNumber.Text = mSlot.ToString
        mMachine = MachineFunctions.GetMachine(CInt(My.Settings.MT))
        ' CType to an enum does not check that the value is a named member, so any MT integer
        ' passes through. An unlisted value simply matches no case below.
        mModel = CType(CInt(My.Settings.MT), MachineFunctions.MachineAndModel)

        ' Only the first case acts. For five FLEX models it hides row 11, which
        ' ToggleListValuesION treats as the tank selection row. Every other listed model, and any
        ' unlisted value, leaves the grid as it is here.
        Select Case mModel
            Case MachineFunctions.MachineAndModel.FLEXF16,
                MachineFunctions.MachineAndModel.FLEXF20, MachineFunctions.MachineAndModel.FLEXF21,
                MachineFunctions.MachineAndModel.FLEXF21A, MachineFunctions.MachineAndModel.FLEXF16A
                grd.ActiveSheet.Rows(11).Visible = False
            Case MachineFunctions.MachineAndModel.WalkerF16
            Case CType(104, MachineFunctions.MachineAndModel)
            Case MachineFunctions.MachineAndModel.WalkerF20
            Case MachineFunctions.MachineAndModel.WalkerF21
            Case MachineFunctions.MachineAndModel.WalkerF21A
            Case MachineFunctions.MachineAndModel.WalkerF15C
            Case MachineFunctions.MachineAndModel.WalkerF22
            Case MachineFunctions.MachineAndModel.WalkerF22A
            Case MachineFunctions.MachineAndModel.WalkerF16A
            Case MachineFunctions.MachineAndModel.WalkerF22B
            Case MachineFunctions.MachineAndModel.WalkerF17
            Case MachineFunctions.MachineAndModel.WalkerF23
            Case MachineFunctions.MachineAndModel.WalkerF23A
            Case MachineFunctions.MachineAndModel.WalkerF40
            Case MachineFunctions.MachineAndModel.WalkerF41
            Case MachineFunctions.MachineAndModel.WalkerF41A
            Case MachineFunctions.MachineAndModel.WalkerF24
            Case MachineFunctions.MachineAndModel.WalkerF42
            Case MachineFunctions.MachineAndModel.WalkerF25
            Case MachineFunctions.MachineAndModel.WalkerF43
            Case MachineFunctions.MachineAndModel.WalkerF26
            Case MachineFunctions.MachineAndModel.WalkerF26A
            Case MachineFunctions.MachineAndModel.WalkerF26B
            Case MachineFunctions.MachineAndModel.WalkerF43A
            Case MachineFunctions.MachineAndModel.WalkerF26C
            Case MachineFunctions.MachineAndModel.WalkerF27
            Case MachineFunctions.MachineAndModel.WalkerF44
            Case MachineFunctions.MachineAndModel.WalkerF26D
            Case MachineFunctions.MachineAndModel.WalkerF44A
            Case MachineFunctions.MachineAndModel.WalkerF27A
            Case MachineFunctions.MachineAndModel.WalkerF45
            Case MachineFunctions.MachineAndModel.WalkerF45A
            Case CType(204, MachineFunctions.MachineAndModel)
            Case MachineFunctions.MachineAndModel.FLEXF15C
            Case MachineFunctions.MachineAndModel.FLEXF22
            Case MachineFunctions.MachineAndModel.FLEXF22A
            Case MachineFunctions.MachineAndModel.FLEXF22B
            Case MachineFunctions.MachineAndModel.FLEXF17
            Case MachineFunctions.MachineAndModel.FLEXF23
            Case MachineFunctions.MachineAndModel.FLEXF23A
            Case MachineFunctions.MachineAndModel.FLEXF40
            Case MachineFunctions.MachineAndModel.FLEXF41
            Case MachineFunctions.MachineAndModel.FLEXF41A
            Case MachineFunctions.MachineAndModel.FLEXF24
            Case MachineFunctions.MachineAndModel.FLEXF42
            Case MachineFunctions.MachineAndModel.FLEXF25
            Case MachineFunctions.MachineAndModel.FLEXF43
            Case MachineFunctions.MachineAndModel.FLEXF26
            Case MachineFunctions.MachineAndModel.FLEXF26A
            Case MachineFunctions.MachineAndModel.FLEXF26B
            Case MachineFunctions.MachineAndModel.FLEXF43A
            Case MachineFunctions.MachineAndModel.FLEXF26C
            Case MachineFunctions.MachineAndModel.FLEXF27
            Case MachineFunctions.MachineAndModel.FLEXF44
            Case MachineFunctions.MachineAndModel.FLEXF26D
            Case MachineFunctions.MachineAndModel.FLEXF44A
            Case MachineFunctions.MachineAndModel.FLEXF27A
            Case MachineFunctions.MachineAndModel.FLEXF45
            Case MachineFunctions.MachineAndModel.FLEXF45A
        End Select
        ' Exactly one reader is created, according to the machine family. Each branch reads the
        ' current slot, shows the general help text, writes the model name into lblMachine and
        ' sets which cleaner rows are visible. Settings read here arrive later through the
        ' GotSettings and GotPatternName handlers, not as a return value.
        Select Case mMachine
            Case MachineFunctions.Machine.Walker
                mAllSettingsWalker = New PatternGlobalSettingsReadWriteWalker
                mAllSettingsWalker.ReadAllSettingsWalker(CInt(lblPatternNumber.Text))
                HelpTextWalker(-1)
                lblMachine.Text = MachineFunctions.EnumToMachineAndModelString(CType(mt, MachineFunctions.MachineAndModel))
                ' Walker cleaner rows: 11 is the main cleaner ratio, 12 the back end ratio, 13 the
                ' back end mix distance and 14 the cleaner percent. With the upgrade, both ratio
                ' rows are shown and the percent row hidden. Without it, only the percent row is
                ' shown. Row 13 is hidden either way.
                If CleanerUpgrade = True Then
                    grd.ActiveSheet.Rows(11).Visible = True
                    grd.ActiveSheet.Rows(12).Visible = True
                    grd.ActiveSheet.Rows(13).Visible = False
                    grd.ActiveSheet.Rows(14).Visible = False

                Else
                    grd.ActiveSheet.Rows(11).Visible = False
                    grd.ActiveSheet.Rows(12).Visible = False
                    grd.ActiveSheet.Rows(13).Visible = False
                    grd.ActiveSheet.Rows(14).Visible = True
                End If
            Case MachineFunctions.Machine.FLEX
                mAllSettingsFlex = New PatternGlobalSettingsReadWriteFlex
                mAllSettingsFlex.ReadAllSettingsFlex(CInt(lblPatternNumber.Text))
                HelpTextION(-1)
                lblMachine.Text = MachineFunctions.EnumToMachineAndModelString(CType(mt, MachineFunctions.MachineAndModel))
                ' FLEX uses the same pattern four rows earlier: 7 is the main ratio, 8 the back
                ' end ratio, 9 the mix distance and 10 the cleaner percent. The upgrade shows 7
                ' and 8; otherwise only 10 is visible.
                If CleanerUpgrade = True Then
                    grd.ActiveSheet.Rows(7).Visible = True
                    grd.ActiveSheet.Rows(8).Visible = True
                    grd.ActiveSheet.Rows(9).Visible = False
                    grd.ActiveSheet.Rows(10).Visible = False
                Else
                    grd.ActiveSheet.Rows(7).Visible = False
                    grd.ActiveSheet.Rows(8).Visible = False
                    grd.ActiveSheet.Rows(9).Visible = False
                    grd.ActiveSheet.Rows(10).Visible = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Puts the help text for a grid row index into lblHelp1. Index -1 gives the general
    ''' instructions. Any index without a case leaves msg empty, so the help label is cleared rather
    ''' than left with old text. The same rules hold for the two machine-specific versions below.
    ''' </summary>
    Private Sub HelpText(ByVal Index As Integer)
        Dim msg As String = ""
        Select Case Index
            Case -1 'NOTHING SELECT so default
                msg = "Press on the function you want to adjust or understand." & vbCr & "All adjustments in this area are distance adjustments of some kind. Always check the results of your adjustments. If making small adjustments good luck on seeing the results the first time." & vbCr & vbCr & "SEND VALUE TO ALL 30 PATTERNS, be certain when you press this button that you want all patterns to have same settings."

            Case 0
                msg = "CLEANER LAST SQUIRT DISTANCE is where the cleaner pump turns off down the lane in feet. The cleaner pump will run continuously as the machine travels down the lane until commanded to turn off." & vbCr & vbCr & "Go to TEST OIL CLEANER PUMP VOLUME to check output of the cleaner pump."
            Case 1
                msg = "The BACKEND STRIP SPEED adjustment is used to run the machine slower in the area past the oil pattern to help cleaning if needed." & vbCr & vbCr & "The adjustment can only go as fast as the 6th speed (30 ips) but can go as slow as you want it. The default adjustment is set the same as 30 ips."
            Case 2
                msg = "DUSTER STOPS MACHINE is used as a backup stop feature when the LIFT DUSTER value is set to zero." & vbCr & "The default is 12 and is normally a good number. If the duster does not unwind enough cloth or work freely the function will not work properly." & vbCr & "The lower the value the sooner the machine stops."
            Case 3
                msg = "LDS STOPS MACHINE is the primary stopping function for cleaning or dusting. The machine should travel far enough for the squeegee to clear the Tail Plank when adjusted." & vbCr & vbCr & "Increasing the value will cause the machine to travel farther. When the LDS stops the machine the Touch Screen buzzer will sound. If the duster stops the machine there is no sound."
            Case 4
                msg = "LIFT DUSTER is used to lift the duster before the end of lane to help reduce cleaner in the pit area. Increasing the value will cause the duster to lift before the Tail Plank. Lifting too soon could be an OUT OF RANGE nightmare." & vbCr & vbCr & "Putting the adjustment value to zero will enable the duster to be used as a backup stop feature."
            Case 5
                msg = "This feature is used to reduce the oil near the foul line. Increasing the value will delay the brush from turning on. This adjustment also turns the brush off before reaching the foul line at the same distance." & vbCr & vbCr & "When using this feature the area from foul line to where the brush turns on will need to be maintained by hand. A small applicator with a soft pad works great. Take care of your lanes!!"
            Case 6
                msg = "Want a nice straight oil line at the end of your pattern? If so turn this function on. The machine will stop at the end of the pattern, lift the buffer brush then, continue on." & vbCr & vbCr & "This function is hard on the drive system so it would be good if the machine was traveling no faster than 26 ips at the end of the pattern before stopping."
            Case 7
                msg = "This feature is used to pick where you want the brush to turn on in reverse in strip and oil. The upper limit is the oil distance and the lower limit is where the oil starts in reverse." & vbCr & vbCr & "When the oil distance is changed this value will default to that distance and this feature will need to be adjusted back to your preferred setting."
            Case 8
                msg = "As the machine moves toward the foul line the START OIL counter is counting down to start the oil. This is timed so the first stream of oil is applied when the machine gets fully on the lane." & vbCr & vbCr & "It is important to have this timing to properly run the pattern. Adjusting where the machine stops on the approach has no affect on this adjustment."
            Case 9
                msg = "As the machine moves toward the foul line the START CLEANER PUMP counter is counting down to start applying cleaner. This is timed so the duster and squeegee can capture the solution." & vbCr & vbCr & "Timing is very important so cleaner is not mixed in the buffer brush. Adjusting where the machine stops on the approach has no affect on this adjustment."
            Case 10
                msg = "As the machine moves toward the foul line the DROP SQUEEGEE counter is counting down to drop the squeegee. This is timed to lower in time to catch the cleaner solution." & vbCr & vbCr & "Timing is very important so cleaner is not mixed in the buffer brush. Adjusting where the machine stops on the approach has no affect on this adjustment."
            Case 11
                msg = "As the machine moves toward the foul line the DROP DUSTER counter is counting down to lower the duster. This is timed to lower before the cleaner pump turns on." & vbCr & vbCr & "Timing is very important so cleaner is not mixed in the buffer brush. Adjusting where the machine stops on the approach has no affect on this adjustment."
        End Select
        lblHelp1.Text = msg
    End Sub
    ''' <summary>
    ''' Case numbers follow the FLEX grid rows that ToggleListValuesION uses, so selecting a row
    ''' shows its matching text. Row 10, the cleaner percent, has no case, so selecting it blanks
    ''' the help label.
    ''' </summary>
    Private Sub HelpTextION(ByVal Index As Integer)
        Dim msg As String = ""
        Select Case Index
            Case -1 'NOTHING SELECT so default
                msg = "Press on the function you want to adjust or understand." & vbCr & "All adjustments in this area are distance adjustments of some kind. Always check the results of your adjustments. If making small adjustments good luck on seeing the results the first time." & vbCr & vbCr & "SEND VALUE TO ALL 30 PATTERNS, be certain when you press this button that you want all patterns to have same settings."

            Case 0
                msg = "CLEANER LAST SQUIRT DISTANCE is where the cleaner pump turns off down the lane in feet. The cleaner pump will run continuously as the machine travels down the lane until commanded to turn off." & vbCr & vbCr & "Go to TEST OIL CLEANER PUMP VOLUME to check output of the cleaner pump."
            Case 1
                msg = "The BACKEND STRIP SPEED adjustment is used to run the machine slower in the area past the oil pattern to help cleaning if needed." & vbCr & vbCr & "The adjustment can only go as fast as the 6th speed (30 ips) but can go as slow as you want it. The default adjustment is set the same as 30 ips."
            Case 2
                msg = "LDS STOPS MACHINE is the primary stopping function for cleaning or dusting. The machine should travel far enough for the squeegee to clear the Tail Plank when adjusted." & vbCr & vbCr & "Increasing the value will cause the machine to travel farther. When the LDS stops the machine the Touch Screen buzzer will sound. If the duster stops the machine there is no sound."
            Case 3
                msg = "LIFT DUSTER is used to lift the duster before the end of lane to help reduce cleaner in the pit area. Increasing the value will cause the duster to lift before the Tail Plank. Lifting too soon could be an OUT OF RANGE nightmare." & vbCr & vbCr & "Putting the adjustment value to zero will enable the duster to be used as a backup stop feature."
            Case 4
                msg = "This feature is used to reduce the oil near the foul line. Increasing the value will delay the brush from turning on. This adjustment also turns the brush off before reaching the foul line at the same distance." & vbCr & vbCr & "When using this feature the area from foul line to where the brush turns on will need to be maintained by hand. A small applicator with a soft pad works great. Take care of your lanes!!"
            Case 5
                msg = "Want a nice straight oil line at the end of your pattern? If so turn this function on. The machine will stop at the end of the pattern, lift the buffer brush then, continue on." & vbCr & vbCr & "This function is hard on the drive system so it would be good if the machine was traveling no faster than 26 ips at the end of the pattern before stopping."
            Case 6
                msg = "RETURN CLEANING DISTANCE is used to stop the machine at or before reaching the foul line when cleaning or dusting. Adjust this after adjusting LDS STOPS MACHINE." & vbCr & vbCr & "Increasing the value will bring the machine closer to the foul line."
            Case 7
                msg = "To Set the Cleaner Mix Ratio for the pattern click on [Set Main Cleaner Ratio]"
            Case 8
                msg = "To Set the Cleaner Mix Ratio for the Back End click on [Set Back End Cleaner Ratio]"
            Case 9
                msg = "To edit the Mix Distance for the Back End, use the plus minus buttons. Adjust distance to max to turn off function."
            Case 11
                msg = "To Set the Tank Configuration click on [Tank Configuration] button"
        End Select
        lblHelp1.Text = msg
    End Sub
    ''' <summary>
    ''' Case numbers follow the Walker grid rows that ToggleListValuesWalker uses, including the
    ''' four approach timing rows 7 to 10. Row 14, the cleaner percent, has no case and blanks the
    ''' help label.
    ''' </summary>
    Private Sub HelpTextWalker(ByVal Index As Integer)
        Dim msg As String = ""
        Select Case Index
            Case -1 'NOTHING SELECT so default
                msg = "Press on the function you want to adjust or understand." & vbCr & "All adjustments in this area are distance adjustments of some kind. Always check the results of your adjustments. If making small adjustments good luck on seeing the results the first time." & vbCr & vbCr & "SEND VALUE TO ALL 30 PATTERNS, be certain when you press this button that you want all patterns to have same settings."

            Case 0
                msg = "CLEANER LAST SQUIRT DISTANCE is where the cleaner pump turns off down the lane in feet. The cleaner pump will run continuously as the machine travels down the lane until commanded to turn off." & vbCr & vbCr & "Go to TEST OIL CLEANER PUMP VOLUME to check output of the cleaner pump."
            Case 1
                msg = "The BACKEND STRIP SPEED adjustment is used to run the machine slower in the area past the oil pattern to help cleaning if needed." & vbCr & vbCr & "The adjustment can only go as fast as the 6th speed (30 ips) but can go as slow as you want it. The default adjustment is set the same as 30 ips."
            Case 2
                msg = "DUSTER STOPS MACHINE is used as a backup stop feature when the LIFT DUSTER value is set to zero." & vbCr & "The default is 12 and is normally a good number. If the duster does not unwind enough cloth or work freely the function will not work properly." & vbCr & "The lower the value the sooner the machine stops."
            Case 3
                msg = "LDS STOPS MACHINE is the primary stopping function for cleaning or dusting. The machine should travel far enough for the squeegee to clear the Tail Plank when adjusted." & vbCr & vbCr & "Increasing the value will cause the machine to travel farther. When the LDS stops the machine the Touch Screen buzzer will sound. If the duster stops the machine there is no sound."
            Case 4
                msg = "LIFT DUSTER is used to lift the duster before the end of lane to help reduce cleaner in the pit area. Increasing the value will cause the duster to lift before the Tail Plank. Lifting too soon could be an OUT OF RANGE nightmare." & vbCr & vbCr & "Putting the adjustment value to zero will enable the duster to be used as a backup stop feature."
            Case 5
                msg = "This feature is used to reduce the oil near the foul line. Increasing the value will delay the brush from turning on. This adjustment also turns the brush off before reaching the foul line at the same distance." & vbCr & vbCr & "When using this feature the area from foul line to where the brush turns on will need to be maintained by hand. A small applicator with a soft pad works great. Take care of your lanes!!"
            Case 6
                msg = "Want a nice straight oil line at the end of your pattern? If so turn this function on. The machine will stop at the end of the pattern, lift the buffer brush then, continue on." & vbCr & vbCr & "This function is hard on the drive system so it would be good if the machine was traveling no faster than 26 ips at the end of the pattern before stopping."
            Case 7
                msg = "As the machine moves toward the foul line the START OIL counter is counting down to start the oil. This is timed so the first stream of oil is applied when the machine gets fully on the lane." & vbCr & vbCr & "It is important to have this timing to properly run the pattern. Adjusting where the machine stops on the approach has no affect on this adjustment."
            Case 8
                msg = "As the machine moves toward the foul line the START CLEANER PUMP counter is counting down to start applying cleaner. This is timed so the duster and squeegee can capture the solution." & vbCr & vbCr & "Timing is very important so cleaner is not mixed in the buffer brush. Adjusting where the machine stops on the approach has no affect on this adjustment."
            Case 9
                msg = "As the machine moves toward the foul line the DROP SQUEEGEE counter is counting down to drop the squeegee. This is timed to lower in time to catch the cleaner solution." & vbCr & vbCr & "Timing is very important so cleaner is not mixed in the buffer brush. Adjusting where the machine stops on the approach has no affect on this adjustment."
            Case 10
                msg = "As the machine moves toward the foul line the DROP DUSTER counter is counting down to lower the duster. This is timed to lower before the cleaner pump turns on." & vbCr & vbCr & "Timing is very important so cleaner is not mixed in the buffer brush. Adjusting where the machine stops on the approach has no affect on this adjustment."
            Case 11
                msg = "To Set the Cleaner Mix Ratio for the pattern click on [Set Main Cleaner Ratio]"
            Case 12
                msg = "To Set the Cleaner Mix Ratio for the Back End click on [Set Back End Cleaner Ratio]"
            Case 13
                msg = "To edit the Mix Distance for the Back End, use the plus minus buttons. Adjust distance to max to turn off function."
            Case 15
                msg = "To Set the Tank Configuration click on [Tank Configuration] button"
        End Select
        lblHelp1.Text = msg
    End Sub
    ''' <summary>
    ''' Row editor for FLEX machines, run on every grid selection change. It shows the row's help
    ''' text and name, opens the editor dialog for that row, writes the result into column 1 (and a
    ''' text form into column 2 where one exists), and finally stores the row's code in SelectedDM
    ''' for SendAll30Flex. A cancelled dialog exits before SelectedDM is set, so it stays 0.
    ''' </summary>
    Private Sub ToggleListValuesION()
        Dim row As Integer = grd.Sheets(0).ActiveRowIndex
        ' ActiveRowIndex is -1 when nothing in the grid is active, for example after a click
        ' outside the rows.
        If row = -1 Then Exit Sub 'crap if you click outside grid
        ' Cleared first, so a cancelled dialog or an unhandled row leaves nothing for the
        ' send-to-all-30 button to send.
        SelectedDM = 0
        ' Read before any help text or dialog. An empty or non-numeric column 1 makes CInt throw
        ' here, which nothing in this method catches.
        Dim Value As Integer = CInt(grd.ActiveSheet.GetText(row, 1))
        HelpTextION(row)
        lblSetting.Text = grd.Sheets(0).GetText(row, 0)
        Select Case row
            Case 0
                ' The dialog receives a caption, the row index and the current value. EditValue -1
                ' means the dialog was cancelled, and the grid keeps its old value.
                Dim frm As New PatternGlobalIncDecSettings("Cleaner  Last Squirt Distance Measured In Feet", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                ' Each row has its own code in SelectedDM, which SendAll30Flex passes unchanged to
                ' the FLEX writer. Several codes are the same as those used by the matching Walker
                ' rows.
                SelectedDM = 1950
            Case 1
                Dim frm As New PatternGlobalIncDecSettings("Back end Strip Speed Adjustment", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                SelectedDM = 1957
            Case 2
                Dim frm As New PatternGlobalIncDecSettings("LDS Stops Machine At End Of  Lane In Inches", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                SelectedDM = 1941
            Case 3
                Dim frm As New PatternGlobalIncDecSettings("LDS Stops Machine At End Of  Lane In Inches", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                SelectedDM = 1951
            Case 4
                Dim frm As New PatternGlobalIncDecSettings("Distance From Foul Line When Brush Turns On In Inches", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                SelectedDM = 1942
            ' An on/off row. After the dialog, only 6 counts as ON. Any other accepted value is
            ' stored as 0 and OFF. Example: EditValue 3 ends up as "0" in column 1 and "OFF" in
            ' column 2. SendAll30Flex later writes 6 or 0 based on that column 2 text.
            Case 5 'different if true or false

                Dim frm As New PatternGlobalIncDecSettings("Stop Machine Then Lift Buffer Brush At End Of Pattern", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub

                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                If frm.EditValue = 6 Then
                    grd.ActiveSheet.SetText(row, 1, "6")
                    grd.ActiveSheet.SetText(row, 2, "ON")

                Else
                    grd.ActiveSheet.SetText(row, 1, "0")
                    grd.ActiveSheet.SetText(row, 2, "OFF")
                End If

                SelectedDM = 1954
            Case 6
                Dim frm As New PatternGlobalIncDecSettings("Cleaner Distance In Inches Back To Foul Line", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                SelectedDM = 1953
            Case 7

                ' The ratio dialog starts from the code in column 1 and returns a new code in
                ' mCleanerRatioValue, where 0 means nothing was chosen. The code goes into column
                ' 1 and its display text into column 2. Example: code 8 shows '6:1'.
                Dim frm As New CleanerMainRatio(CInt(grd.ActiveSheet.GetText(row, 1)))
                frm.ShowDialog()
                Dim RatioValue As Integer = frm.mCleanerRatioValue
                If RatioValue = 0 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, RatioValue.ToString)
                grd.ActiveSheet.SetText(row, 2, SetCleanerRatioText(RatioValue))
                SelectedDM = 1958
            Case 8
                ' The back end dialog gets the mix distance from the next row (row 9) as well as
                ' the ratio code from this row. Both returned values are written back, the
                ' distance into row 9. A ratio of 0 exits before either is written, so the
                ' distance is dropped too.
                Dim frm As New CleanerBackEndRatio(CInt(grd.ActiveSheet.GetText(row + 1, 1)), CInt(grd.ActiveSheet.GetText(row, 1)))
                frm.ShowDialog()
                Dim BackEndValue As Integer = frm.mCleanerRatioBackEndValue
                Dim BackEndDistance As Integer = frm.CleanerRatioBackEndDistance
                If BackEndValue = 0 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, BackEndValue.ToString)
                grd.ActiveSheet.SetText(row, 2, SetCleanerRatioText(BackEndValue))
                grd.ActiveSheet.SetText(row + 1, 1, BackEndDistance.ToString)
                SelectedDM = 1959
            Case 9
                ' Row 9, the mix distance, has no editor of its own, because it changes through
                ' the row 8 dialog. Selecting it only sets the code, so its current value can be
                ' sent to all 30 slots.
                SelectedDM = 1949
            Case 10

                ' The percent dialog returns -1 on cancel. Otherwise column 1 gets the code and
                ' column 2 its text, e.g. 10 shows "35%". Code 7770 makes SendAll30Flex use
                ' SendSleanerPercentToAll30 instead of WriteValueToAll30.
                Dim frm As New SelectCleanerPercent(CInt(grd.ActiveSheet.GetText(row, 1)))
                frm.ShowDialog()
                If frm.Percent = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.Percent.ToString)
                grd.ActiveSheet.SetText(row, 2, SetCleanerPerCentText(frm.Percent))
                SelectedDM = 7770
            Case 11
                ' TankSelection returns its choice in gh, where 0 means none was made. Column 2
                ' gets the short text from SetTankSelectionText, e.g. 2 shows "B-A".
                Dim frm As New TankSelection(CInt(grd.ActiveSheet.GetText(row, 1)))
                frm.ShowDialog()
                Dim Selection As Integer = frm.gh
                If Selection = 0 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, Selection.ToString)
                grd.ActiveSheet.SetText(row, 2, SetTankSelectionText(Selection))
                SelectedDM = 1956
        End Select
    End Sub
    ''' <summary>
    ''' Row editor for Walker machines, using the same flow and cancel rules as ToggleListValuesION,
    ''' over the Walker row layout: four approach timing rows at 7 to 10 and the cleaner rows at 11
    ''' to 15. Here the help text and setting name are updated before column 1 is converted. So they
    ''' still change when CInt throws on a bad cell.
    ''' </summary>
    Private Sub ToggleListValuesWalker()
        Dim row As Integer = grd.Sheets(0).ActiveRowIndex
        If row = -1 Then Exit Sub 'crap if you click outside grid
        SelectedDM = 0
        HelpTextWalker(row)
        lblSetting.Text = grd.Sheets(0).GetText(row, 0)
        Dim Value As Integer = CInt(grd.ActiveSheet.GetText(row, 1))
        Select Case row
            Case 0
                Dim frm As New PatternGlobalIncDecSettings("Cleaner  Last Squirt Distance Measured In Feet", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                SelectedDM = 1950
            Case 1
                Dim frm As New PatternGlobalIncDecSettings("Back end Strip Speed Adjustment", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                SelectedDM = 1957
            Case 2
                Dim frm As New PatternGlobalIncDecSettings("Duster Stops Machine At End Of  Lane", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                SelectedDM = 1952
            Case 3
                Dim frm As New PatternGlobalIncDecSettings("LDS Stops Machine At End Of  Lane In Inches", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                SelectedDM = 1941
            Case 4
                Dim frm As New PatternGlobalIncDecSettings("Lift Duster At End Of Lane In Inches", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                SelectedDM = 1951
            Case 5
                Dim frm As New PatternGlobalIncDecSettings("Distance From Foul Line When Brush Turns On In Inches", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                SelectedDM = 1942
            ' Same on/off handling as the FLEX row 5: only 6 is stored as ON, and anything else
            ' becomes "0" and "OFF".
            Case 6 'different if true or false
                Dim frm As New PatternGlobalIncDecSettings("Stop Machine Then Lift Buffer Brush At End Of Pattern", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub

                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                If frm.EditValue = 6 Then
                    grd.ActiveSheet.SetText(row, 1, "6")
                    grd.ActiveSheet.SetText(row, 2, "ON")

                Else
                    grd.ActiveSheet.SetText(row, 1, "0")
                    grd.ActiveSheet.SetText(row, 2, "OFF")
                End If

                SelectedDM = 1954
            Case 7
                ' Rows 7 to 10 exist only on Walker. Each sets one approach timing value through
                ' the same increment/decrement dialog and gets its own code.
                Dim frm As New PatternGlobalIncDecSettings("Start Applying Oil To Brush As Machine Moves Onto  Lane", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                SelectedDM = 1945
            Case 8
                Dim frm As New PatternGlobalIncDecSettings("Start Cleaner Pump As Machine Moves Onto Lane", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                SelectedDM = 1946
            Case 9
                Dim frm As New PatternGlobalIncDecSettings("Lower Squeegee As Machine Moves Onto  Lane", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                SelectedDM = 1947
            Case 10
                Dim frm As New PatternGlobalIncDecSettings("Unwind Duster Cloth As Machine Moves Onto  Lane", row, Value)
                frm.ShowDialog()
                If frm.EditValue = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.EditValue.ToString)
                SelectedDM = 1948

            Case 11

                Dim frm As New CleanerMainRatio(CInt(grd.ActiveSheet.GetText(row, 1)))
                frm.ShowDialog()
                Dim RatioValue As Integer = frm.mCleanerRatioValue
                If RatioValue = 0 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, RatioValue.ToString)
                grd.ActiveSheet.SetText(row, 2, SetCleanerRatioText(RatioValue))
                SelectedDM = 1958
            Case 12
                ' Same as FLEX row 8, shifted by four. The mix distance read from and written to
                ' row 13 goes through this dialog.
                Dim frm As New CleanerBackEndRatio(CInt(grd.ActiveSheet.GetText(row + 1, 1)), CInt(grd.ActiveSheet.GetText(row, 1)))
                frm.ShowDialog()
                Dim BackEndValue As Integer = frm.mCleanerRatioBackEndValue
                Dim BackEndDistance As Integer = frm.CleanerRatioBackEndDistance
                If BackEndValue = 0 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, BackEndValue.ToString)
                grd.ActiveSheet.SetText(row, 2, SetCleanerRatioText(BackEndValue))
                grd.ActiveSheet.SetText(row + 1, 1, BackEndDistance.ToString)
                SelectedDM = 1959
            ' Row 13 has no editor. Its value changes through the row 12 dialog, and SelectedDM
            ' stays 0 when it is selected.
            Case 13
            Case 14
                Dim frm As New SelectCleanerPercent(CInt(grd.ActiveSheet.GetText(row, 1)))
                frm.ShowDialog()
                If frm.Percent = -1 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, frm.Percent.ToString)
                grd.ActiveSheet.SetText(row, 2, SetCleanerPerCentText(frm.Percent))
                SelectedDM = 7770
            Case 15
                Dim frm As New TankSelection(CInt(grd.ActiveSheet.GetText(row, 1)))
                frm.ShowDialog()
                Dim Selection As Integer = frm.gh
                If Selection = 0 Then Exit Sub
                grd.ActiveSheet.SetText(row, 1, Selection.ToString)
                grd.ActiveSheet.SetText(row, 2, SetTankSelectionText(Selection))
                SelectedDM = 1956

        End Select
    End Sub
    ''' <summary>
    ''' Turns a cleaner ratio code into the text shown in column 2, with the single quotes included.
    ''' Only the listed codes have their own text. Any other code, 0 included, shows '4:1', the same
    ''' as code 2. Example: 400 shows '36.5:1'.
    ''' </summary>
    Private Function SetCleanerRatioText(ByVal val As Integer) As String

        Select Case val
            Case 2
                Return "'4:1'"

            Case 4
                Return "'5:1'"
            Case 8
                Return "'6:1'"
            Case 10
                Return "'7:1'"
            Case 20
                Return "'8:1'"
            Case 40
                Return "'10:1'"
            Case 80
                Return "'19:1'"
            Case 100
                Return "'24:1'"
            Case 200
                Return "'33:1'"
            Case 400
                Return "'36.5:1'"
            Case 800
                Return "'40:1'"
            Case 1000
                Return "'50:1'"
            Case Else
                Return "'4:1'"
        End Select
    End Function
    ''' <summary>
    ''' Turns a cleaner percent code into column 2 text. Code 1 and any unlisted code show "Normal".
    ''' Example: 20 shows "45%". It is also used to label the value in the send-to-all-30 prompt.
    ''' </summary>
    Private Function SetCleanerPerCentText(ByVal value As Integer) As String
        Select Case value
            Case 1
                Return "Normal"

            Case 2
                Return "5%"
            Case 4

                Return "15%"
            Case 8

                Return "25%"
            Case 10

                Return "35%"
            Case 20

                Return "45%"
            Case 40

                Return "55%"
            Case Else
                Return "Normal"
        End Select
    End Function
    ''' <summary>
    ''' Short tank selection text for grid column 2. An unlisted code shows "Only A", the same as
    ''' code 4. GetTank below maps the same codes to the long form.
    ''' </summary>
    Private Function SetTankSelectionText(ByVal value As Integer) As String
        Select Case value
            Case 1

                Return "A-B"
            Case 2

                Return "B-A"
            Case 4

                Return "Only A"
            Case 8

                Return "Only B"
            Case 10

                Return "Both"
            Case 20

                Return "ALT"
            Case Else
                Return "Only A"

        End Select
    End Function

    ''' <summary>
    ''' Long tank description, used only in the send-to-all-30 confirmation for the tank row. It
    ''' uses the same codes as SetTankSelectionText, and an unlisted code shows "Only Tank A".
    ''' </summary>
    Private Function GetTank(ByVal val As Integer) As String

        Select Case val
            Case 1
                Return "Tank A Forward Tank B Reverse"
            Case 2
                Return "Tank B Forward Tank A Reverse"
            Case 4
                Return "Only Tank A"
            Case 8
                Return "Only Tank B"

            Case 10
                Return "Both Tanks"
            Case 20
                Return "Alternate Tanks"
            Case Else
                Return "Only Tank A"
        End Select
    End Function

    ''' <summary>
    ''' Delegate whose signature matches UpdateMSLabelText, so a label update can be passed to
    ''' Control.Invoke.
    ''' </summary>
    Private Delegate Sub delMSLabelText(ByVal L As System.Windows.Forms.Label,
                                        ByVal msg As String)
    ''' <summary>
    ''' Created once per instance and reused by every SetLabelText call.
    ''' </summary>
    Private SetMSLabelText As delMSLabelText = New delMSLabelText(AddressOf UpdateMSLabelText)

    Private Sub SetLabelText(ByVal L As Label, ByVal msg As String)
        Dim oParams(1) As Object
        oParams(0) = L
        oParams(1) = msg
        ' Invoke runs UpdateMSLabelText on the thread that owns this control and waits until it
        ' finishes. The array items must stay in the delegate's parameter order: label first, then
        ' message.
        MyBase.Invoke(SetMSLabelText, oParams)
    End Sub
    Private Sub UpdateMSLabelText(ByVal L As Label, ByVal msg As String)
        L.Text = msg
    End Sub
    ''' <summary>
    ''' Every selection change opens the editor for the new active row directly. There is no
    ''' separate edit button. For a machine that is neither Walker nor FLEX, selection does nothing.
    ''' </summary>
    Private Sub grd_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles grd.SelectionChanged
        Select Case mMachine
            Case MachineFunctions.Machine.Walker
                ToggleListValuesWalker()
            Case MachineFunctions.Machine.FLEX
                ToggleListValuesION()
        End Select
    End Sub
    ''' <summary>
    ''' Current slot number, 1 to 30. The buttons change it and copy it into lblPatternNumber, whose
    ''' text is what the reader and writer calls actually use.
    ''' </summary>
    Private mSlot As Integer
    Private mTravel As Integer
    Private mRTravel As Integer
    ''' <summary>
    ''' Code of the last row edited or chosen, set by the ToggleListValues methods. 0 means there is
    ''' nothing to send, and both SendAll30 methods then exit at once.
    ''' </summary>
    Private SelectedDM As Integer
    Private OnOffVal As Integer
    Private mInitialSettingsToReadWrite As Integer
    ''' <summary>
    ''' Steps down one slot, never below 1. It then reads the new slot, restores the general help
    ''' text and clears the grid selection.
    ''' </summary>
    Private Sub btnMinus1Pattern_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnMinus1Pattern.Click
        If mSlot = 1 Then Exit Sub
        mSlot -= 1
        lblPatternNumber.Text = mSlot.ToString
        Select Case mMachine
            Case MachineFunctions.Machine.Walker
                mAllSettingsWalker.ReadAllSettingsWalker(CInt(lblPatternNumber.Text))
                HelpTextWalker(-1)
            Case MachineFunctions.Machine.FLEX
                mAllSettingsFlex.ReadAllSettingsFlex(CInt(lblPatternNumber.Text))
                HelpTextION(-1)
        End Select
        grd.Sheets(0).ClearSelection()

    End Sub
    Private Sub btnMinus10Pattern_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnMinus10Pattern.Click
        ' Steps down ten slots only from slot 11 or above, so the result is never below 1.
        ' Example: 11 goes to 1, while 10 stays at 10.
        If mSlot < 11 Then Exit Sub
        mSlot -= 10
        lblPatternNumber.Text = mSlot.ToString
        Select Case mMachine
            Case MachineFunctions.Machine.Walker
                mAllSettingsWalker.ReadAllSettingsWalker(CInt(lblPatternNumber.Text))
                HelpTextWalker(-1)
            Case MachineFunctions.Machine.FLEX
                mAllSettingsFlex.ReadAllSettingsFlex(CInt(lblPatternNumber.Text))
                HelpTextION(-1)
        End Select
        grd.Sheets(0).ClearSelection()

    End Sub

    Private Sub btnPlus1Pattern_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnPlus1Pattern.Click
        ' Steps up one slot, never past 30.
        If mSlot >= 30 Then Exit Sub
        mSlot += 1
        lblPatternNumber.Text = mSlot.ToString
        Select Case mMachine
            Case MachineFunctions.Machine.Walker
                mAllSettingsWalker.ReadAllSettingsWalker(CInt(lblPatternNumber.Text))
                HelpTextWalker(-1)
            Case MachineFunctions.Machine.FLEX
                mAllSettingsFlex.ReadAllSettingsFlex(CInt(lblPatternNumber.Text))
                HelpTextION(-1)
        End Select

        grd.Sheets(0).ClearSelection()

    End Sub
    Private Sub btnPlus10Pattern_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnPlus10Pattern.Click

        ' Steps up ten slots only from slot 20 or below, so the result is never above 30. Example:
        ' 20 goes to 30, while 21 stays at 21.
        If mSlot >= 21 Then Exit Sub
        If mSlot >= 30 Then Exit Sub
        mSlot += 10
        lblPatternNumber.Text = mSlot.ToString
        Select Case mMachine
            Case MachineFunctions.Machine.Walker
                mAllSettingsWalker.ReadAllSettingsWalker(CInt(lblPatternNumber.Text))
                HelpTextWalker(-1)
            Case MachineFunctions.Machine.FLEX
                mAllSettingsFlex.ReadAllSettingsFlex(CInt(lblPatternNumber.Text))
                HelpTextION(-1)
        End Select
        grd.Sheets(0).ClearSelection()

    End Sub
    ''' <summary>
    ''' Sends the active row's value to every slot, using the routine for the current machine
    ''' family.
    ''' </summary>
    Private Sub btnSend30_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btnSend30.Click
        Select Case mMachine
            Case MachineFunctions.Machine.Walker
                SendAll30Walker()
            Case MachineFunctions.Machine.FLEX
                SendAll30Flex()
        End Select
    End Sub
    ''' <summary>
    ''' Text for the on/off row used in the send prompt. Only 0 and 6 have text. Any other value
    ''' returns Nothing, which the &amp; operator treats as an empty string in the prompt.
    ''' </summary>
    Private Function SetOnOffText(ByVal Values As Integer) As String
        Select Case Values
            Case 0
                Return "OFF"
            Case 6
                Return "ON"
        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' Copies the active row's value from column 1 to all 30 slots on a Walker. It needs an active
    ''' row and a nonzero SelectedDM, so the row must have been edited or chosen since the last
    ''' selection change. Each branch asks for confirmation and exits on No. Any exception, from a
    ''' bad CInt or from the writer, is shown in a balloon rather than thrown.
    ''' </summary>
    Private Sub SendAll30Walker()
        If grd.ActiveSheet.ActiveRowIndex = -1 OrElse SelectedDM = 0 Then Exit Sub
        Dim RowIndex As Integer = grd.ActiveSheet.ActiveRowIndex
        Dim Value As String = grd.ActiveSheet.GetText(RowIndex, 1)
        Try


            Select Case SelectedDM
                Case 1954
                    ' CInt(Value) throws if column 1 is not numeric, which is caught below. The
                    ' value written is taken from column 2's ON/OFF text: ON writes 6 and anything
                    ' else writes 0.
                    If DoQuestionBalloon("Send  value of " & Value & " " & SetOnOffText(CInt(Value)) & vbCr & " for " & lblSetting.Text & vbCr & " to all 30 program slots?", "OK") = Windows.Forms.DialogResult.No Then Exit Sub
                    If grd.ActiveSheet.GetText(RowIndex, 2) = "ON" Then
                        mAllSettingsWalker.WriteValueToAll30(SelectedDM, CStr(6))
                    Else
                        mAllSettingsWalker.WriteValueToAll30(SelectedDM, CStr(0))
                    End If
                Case 1956
                    ' The prompt shows the long tank description rather than the code, but the
                    ' code itself is what gets written.
                    If DoQuestionBalloon("Send  value of " & GetTank(CInt(Value)) & vbCr & " for " & lblSetting.Text & vbCr & " to all 30 program slots?", "OK") = Windows.Forms.DialogResult.No Then Exit Sub
                    mAllSettingsWalker.WriteValueToAll30(SelectedDM, Value)
                Case 1958
                    If DoQuestionBalloon("Send  value of " & Value & vbCr & " for " & lblSetting.Text & vbCr & " to all 30 program slots?", "OK") = Windows.Forms.DialogResult.No Then Exit Sub
                    mAllSettingsWalker.WriteValueToAll30(SelectedDM, Value)
                Case 1959
                    If DoQuestionBalloon("Send  value of " & Value & vbCr & " for " & lblSetting.Text & vbCr & " to all 30 program slots?", "OK") = Windows.Forms.DialogResult.No Then Exit Sub
                    mAllSettingsWalker.WriteValueToAll30(SelectedDM, Value)
                Case 7770
                    If DoQuestionBalloon("Send  value of " & Value & "(" & SetCleanerPerCentText(CInt(Value)) & ")" & vbCr & " for " & lblSetting.Text & vbCr & " to all 30 program slots?", "OK") = Windows.Forms.DialogResult.No Then Exit Sub
                    ' The percent row uses its own writer method and is the only branch that shows
                    ' a completion balloon here.
                    mAllSettingsWalker.SendSleanerPercentToAll30(SelectedDM, Value)
                    doBalloon(Value & " Written To All 30 Patterns", 4)
                Case Else
                    If DoQuestionBalloon("Send  value of " & Value & vbCr & " for " & lblSetting.Text & vbCr & " to all 30 program slots?", "OK") = Windows.Forms.DialogResult.No Then Exit Sub
                    mAllSettingsWalker.WriteValueToAll30(SelectedDM, Value)
            End Select
        Catch ex As Exception
            doBalloon(ex.Message, 4)
        End Try
    End Sub
    ''' <summary>
    ''' FLEX version of SendAll30Walker, with the same checks, prompts and error handling, writing
    ''' through mAllSettingsFlex.
    ''' </summary>
    Private Sub SendAll30Flex()
        If grd.ActiveSheet.ActiveRowIndex = -1 OrElse SelectedDM = 0 Then Exit Sub
        Dim RowIndex As Integer = grd.ActiveSheet.ActiveRowIndex
        Dim Value As String = grd.ActiveSheet.GetText(RowIndex, 1)
        Try
            Select Case SelectedDM
                Case 1954
                    ' As in the Walker version, the on/off row writes 6 when column 2 shows ON and
                    ' 0 otherwise. A non-numeric cell throws in CInt and ends up in the catch.
                    If DoQuestionBalloon("Send  value of " & Value & " " & SetOnOffText(CInt(Value)) & vbCr & " for " & lblSetting.Text & vbCr & " to all 30 program slots?", "OK") = Windows.Forms.DialogResult.No Then Exit Sub
                    If grd.ActiveSheet.GetText(RowIndex, 2) = "ON" Then
                        mAllSettingsFlex.WriteValueToAll30(SelectedDM, CStr(6))
                    Else
                        mAllSettingsFlex.WriteValueToAll30(SelectedDM, CStr(0))
                    End If
                Case 1956
                    If DoQuestionBalloon("Send  value of " & GetTank(CInt(Value)) & vbCr & " for " & lblSetting.Text & vbCr & " to all 30 program slots?", "OK") = Windows.Forms.DialogResult.No Then Exit Sub
                    mAllSettingsFlex.WriteValueToAll30(SelectedDM, Value)
                Case 1958
                    If DoQuestionBalloon("Send  value of " & Value & vbCr & " for " & lblSetting.Text & vbCr & " to all 30 program slots?", "OK") = Windows.Forms.DialogResult.No Then Exit Sub
                    mAllSettingsFlex.WriteValueToAll30(SelectedDM, Value)
                Case 1959
                    If DoQuestionBalloon("Send  value of " & Value & vbCr & " for " & lblSetting.Text & vbCr & " to all 30 program slots?", "OK") = Windows.Forms.DialogResult.No Then Exit Sub
                    mAllSettingsFlex.WriteValueToAll30(SelectedDM, Value)
                Case 7770
                    If DoQuestionBalloon("Send  value of " & Value & "(" & SetCleanerPerCentText(CInt(Value)) & ")" & vbCr & " for " & lblSetting.Text & vbCr & " to all 30 program slots?", "OK") = Windows.Forms.DialogResult.No Then Exit Sub
                    ' Only this branch confirms completion here, via its own balloon.
                    mAllSettingsFlex.SendSleanerPercentToAll30(SelectedDM, Value)
                    doBalloon(Value & " Written To All 30 Patterns", 4)
                Case Else
                    If DoQuestionBalloon("Send  value of " & Value & vbCr & " for " & lblSetting.Text & vbCr & " to all 30 program slots?", "OK") = Windows.Forms.DialogResult.No Then Exit Sub
                    mAllSettingsFlex.WriteValueToAll30(SelectedDM, Value)
            End Select
        Catch ex As Exception
            doBalloon(ex.Message, 4)
        End Try
    End Sub
    ''' <summary>
    ''' Re-reads the current slot after confirmation. Results come back through GotSettings, which
    ''' rebinds the grid and discards any unsent edits shown in it.
    ''' </summary>
    Private Sub btnRead_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRead.Click
        If DoQuestionBalloon("Read Settings to Lane machine?", "OK") = DialogResult.No Then Exit Sub
        Select Case mMachine
            Case MachineFunctions.Machine.Walker
                mAllSettingsWalker.ReadAllSettingsWalker(CInt(lblPatternNumber.Text))
            Case MachineFunctions.Machine.FLEX
                mAllSettingsFlex.ReadAllSettingsFlex(CInt(lblPatternNumber.Text))
        End Select
    End Sub
    ''' <summary>
    ''' Sends the table bound to the grid to the current slot. The table is the one GotSettings
    ''' bound, and btnSend is enabled there once a table exists. The writer raises AllSettingsSent
    ''' or GotError, which the handlers below report.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSend.Click
        If DoQuestionBalloon("Send Displayed Settings to Lane machine?", "OK") = DialogResult.No Then Exit Sub
        Dim dt As DataTable = CType(grd.ActiveSheet.DataSource, DataTable)
        Select Case mMachine
            Case MachineFunctions.Machine.Walker
                mAllSettingsWalker.SendAllSettingsWalker(CInt(lblPatternNumber.Text), dt)
            Case MachineFunctions.Machine.FLEX
                mAllSettingsFlex.SendAllSettingsFlex(CInt(lblPatternNumber.Text), dt)
        End Select
    End Sub
    ''' <summary>
    ''' Enlarges a button's font to 24 on hover, and MouseLeave puts it back to 20. The sender is
    ''' cast to a DevExpress LabelControl, so every control listed in Handles must be one, or the
    ''' cast throws.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlus10Pattern.MouseEnter, btnPlus1Pattern.MouseEnter, btnSend.MouseEnter, btnSend30.MouseEnter, btnRead.MouseEnter, btnMinus1Pattern.MouseEnter, btnMinus10Pattern.MouseEnter
        Dim ctl As DevExpress.XtraEditors.LabelControl
        ctl = CType(sender, DevExpress.XtraEditors.LabelControl)
        ctl.Font = HoverFont(ctl.Font.FontFamily, 24)
    End Sub
    Private Sub PlusMinusButtons_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles btnPlus10Pattern.MouseLeave, btnPlus1Pattern.MouseLeave, btnSend.MouseLeave, btnSend30.MouseLeave, btnRead.MouseLeave, btnMinus1Pattern.MouseLeave, btnMinus10Pattern.MouseLeave

        Dim ctl As DevExpress.XtraEditors.LabelControl
        ctl = CType(sender, DevExpress.XtraEditors.LabelControl)
        ctl.Font = HoverFont(ctl.Font.FontFamily, 20)
    End Sub

    ''' <summary>
    ''' One handler serves both readers. The message uses the slot number and pattern name currently
    ''' shown in the labels.
    ''' </summary>
    Private Sub mAllSettings_AllSettingsSent() Handles mAllSettingsWalker.AllSettingsSent, mAllSettingsFlex.AllSettingsSent
        doBalloon("Settings sent to slot# " & lblPatternNumber.Text & " " & lblPatternName.Text, 4)
    End Sub

    ''' <summary>
    ''' Errors from either reader are shown as a balloon.
    ''' </summary>
    Private Sub mAllSettings_GotError(ByVal msg As String) Handles mAllSettingsWalker.GotError, mAllSettingsFlex.GotError
        doBalloon(msg, 4)
    End Sub

    ''' <summary>
    ''' Builds the pattern name from the collection: each item is converted by HexToString and the
    ''' pieces are joined in order. The label is set through Invoke so the update runs on the UI
    ''' thread. The label text also ends with "/Settings Read".
    ''' </summary>
    Private Sub mAllSettings_GotPatternName(ByVal pattern As System.Collections.ObjectModel.Collection(Of String), ByVal Initial As String) Handles mAllSettingsWalker.GotPatternName, mAllSettingsFlex.GotPatternName
        Dim pName As String = ""
        For i As Integer = 0 To pattern.Count - 1
            Dim sTemp As String = HexToString(pattern.Item(i).ToString)
            pName = pName & sTemp
        Next
        ' NUL characters are removed and the result trimmed, so padding does not show in the
        ' label.
        pName = pName.Replace(Chr(0), "")
        pName = Trim(pName)
        MyBase.Invoke(Sub() lblPatternName.Text = Trim(pName) & ": " & "/Settings Read")
    End Sub
    ''' <summary>
    ''' Binds the table from the reader to the grid, sets the column widths to 450/100/100 and
    ''' enables btnSend. Each step runs on the UI thread through its own Invoke. Because every read
    ''' replaces the data source, the row hiding that depends on the model is applied again after
    ''' binding.
    ''' </summary>
    Private Sub mAllSettings_GotSettings(ByVal dt As System.Data.DataTable) Handles mAllSettingsWalker.GotSettings, mAllSettingsFlex.GotSettings

        Select Case mMachine
            Case MachineFunctions.Machine.Walker
                MyBase.Invoke(Sub() grd.ActiveSheet.DataSource = dt)
                MyBase.Invoke(Sub() grd.ActiveSheet.Columns(0).Width = 450)
                MyBase.Invoke(Sub() grd.ActiveSheet.Columns(1).Width = 100)
                MyBase.Invoke(Sub() grd.ActiveSheet.Columns(2).Width = 100)
                ' Row 13, the Walker back end mix distance, is hidden after every bind, whatever
                ' LoadForm made visible.
                MyBase.Invoke(Sub() grd.ActiveSheet.Rows(13).Visible = False)
                MyBase.Invoke(Sub() btnSend.Enabled = True)

            Case MachineFunctions.Machine.FLEX
                MyBase.Invoke(Sub() grd.ActiveSheet.DataSource = dt)
                MyBase.Invoke(Sub() grd.ActiveSheet.Columns(0).Width = 450)
                MyBase.Invoke(Sub() grd.ActiveSheet.Columns(1).Width = 100)
                MyBase.Invoke(Sub() grd.ActiveSheet.Columns(2).Width = 100)
                MyBase.Invoke(Sub() btnSend.Enabled = True)

        End Select
        ' Repeats the model test from LoadForm after rebinding. For the same five FLEX models, row
        ' 11 is hidden again, and all other models leave the rows as they are.
        Select Case mModel
            Case MachineFunctions.MachineAndModel.FLEXF16,
                MachineFunctions.MachineAndModel.FLEXF20, MachineFunctions.MachineAndModel.FLEXF21,
                MachineFunctions.MachineAndModel.FLEXF21A, MachineFunctions.MachineAndModel.FLEXF16A
                MyBase.Invoke(Sub() grd.ActiveSheet.Rows(11).Visible = False)
            Case MachineFunctions.MachineAndModel.WalkerF16
            Case CType(104, MachineFunctions.MachineAndModel)
            Case MachineFunctions.MachineAndModel.WalkerF20
            Case MachineFunctions.MachineAndModel.WalkerF21
            Case MachineFunctions.MachineAndModel.WalkerF21A
            Case MachineFunctions.MachineAndModel.WalkerF15C
            Case MachineFunctions.MachineAndModel.WalkerF22
            Case MachineFunctions.MachineAndModel.WalkerF22A
            Case MachineFunctions.MachineAndModel.WalkerF16A
            Case MachineFunctions.MachineAndModel.WalkerF22B
            Case MachineFunctions.MachineAndModel.WalkerF17
            Case MachineFunctions.MachineAndModel.WalkerF23
            Case MachineFunctions.MachineAndModel.WalkerF23A
            Case MachineFunctions.MachineAndModel.WalkerF40
            Case MachineFunctions.MachineAndModel.WalkerF41
            Case MachineFunctions.MachineAndModel.WalkerF41A
            Case MachineFunctions.MachineAndModel.WalkerF24
            Case MachineFunctions.MachineAndModel.WalkerF42
            Case MachineFunctions.MachineAndModel.WalkerF25
            Case MachineFunctions.MachineAndModel.WalkerF43
            Case MachineFunctions.MachineAndModel.WalkerF26
            Case MachineFunctions.MachineAndModel.WalkerF26A
            Case MachineFunctions.MachineAndModel.WalkerF26B
            Case MachineFunctions.MachineAndModel.WalkerF43A
            Case MachineFunctions.MachineAndModel.WalkerF26C
            Case MachineFunctions.MachineAndModel.WalkerF27
            Case MachineFunctions.MachineAndModel.WalkerF44
            Case MachineFunctions.MachineAndModel.WalkerF26D
            Case MachineFunctions.MachineAndModel.WalkerF44A
            Case MachineFunctions.MachineAndModel.WalkerF27A
            Case MachineFunctions.MachineAndModel.WalkerF45
            Case MachineFunctions.MachineAndModel.WalkerF45A
            Case CType(204, MachineFunctions.MachineAndModel)
            Case MachineFunctions.MachineAndModel.FLEXF15C
            Case MachineFunctions.MachineAndModel.FLEXF22
            Case MachineFunctions.MachineAndModel.FLEXF22A
            Case MachineFunctions.MachineAndModel.FLEXF22B
            Case MachineFunctions.MachineAndModel.FLEXF17
            Case MachineFunctions.MachineAndModel.FLEXF23
            Case MachineFunctions.MachineAndModel.FLEXF23A
            Case MachineFunctions.MachineAndModel.FLEXF40
            Case MachineFunctions.MachineAndModel.FLEXF41
            Case MachineFunctions.MachineAndModel.FLEXF41A
            Case MachineFunctions.MachineAndModel.FLEXF24
            Case MachineFunctions.MachineAndModel.FLEXF42
            Case MachineFunctions.MachineAndModel.FLEXF25
            Case MachineFunctions.MachineAndModel.FLEXF43
            Case MachineFunctions.MachineAndModel.FLEXF26
            Case MachineFunctions.MachineAndModel.FLEXF26A
            Case MachineFunctions.MachineAndModel.FLEXF26B
            Case MachineFunctions.MachineAndModel.FLEXF43A
            Case MachineFunctions.MachineAndModel.FLEXF26C
            Case MachineFunctions.MachineAndModel.FLEXF27
            Case MachineFunctions.MachineAndModel.FLEXF44
            Case MachineFunctions.MachineAndModel.FLEXF26D
            Case MachineFunctions.MachineAndModel.FLEXF44A
            Case MachineFunctions.MachineAndModel.FLEXF27A
            Case MachineFunctions.MachineAndModel.FLEXF45
            Case MachineFunctions.MachineAndModel.FLEXF45A

        End Select
    End Sub
End Class
