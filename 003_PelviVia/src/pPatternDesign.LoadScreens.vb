' Loads a pattern's settings and its forward and reverse load screens into the design view, and
' derives per-board volume averages and ratios from them. ReloadPattern drives the flow: it copies
' the pattern into grdSettings, resets and enables the screen editors, binds each load-screen
' collection to its spread through SetGrid, then repaints, rebuilds the graph, fills the ratio
' grids through Ratios and recomputes oil totals. mIsLoading is true only while ReloadPattern
' runs; SetGrid sets mChanged, which ReloadPattern clears afterwards. Editor updates in the combo
' helpers go through Invoke, so they run on the thread that owns the controls.
Imports FarPoint.Win.Spread.CellType
Imports System.Globalization

Partial Public Class pPatternDesign
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' LoadScreen 0 resets the forward editors, 1 the reverse editors and 2 both, which is the only
    ''' case that also resets drpREnd; any other value changes nothing. Buffer speed text is set to
    ''' "3" in every case. Each Invoke blocks until the control's thread has applied the assignment.
    ''' </summary>
    Private Sub SetLoadScreenCombos(LoadScreen As Integer)
        Select Case LoadScreen
            Case 0 'Forward
                Invoke(Sub() drpFStart.SelectedIndex = 0)
                Invoke(Sub() drpFStop.SelectedIndex = 0)
                Invoke(Sub() drpFLoads.SelectedIndex = 1)
                Invoke(Sub() drpFSpeed.SelectedIndex = 0)
                Invoke(Sub() btnFBufferSpeed.Text = CStr(3))

            Case 1 'Reverse
                Invoke(Sub() drpRStart.SelectedIndex = 0)
                Invoke(Sub() drpRStop.SelectedIndex = 0)
                Invoke(Sub() drpRLoads.SelectedIndex = 1)
                Invoke(Sub() drpRSpeed.SelectedIndex = 0)
                Invoke(Sub() btnRBufferSpeed.Text = CStr(3))

            Case 2 'Both
                Invoke(Sub() drpFStart.SelectedIndex = 0)
                Invoke(Sub() drpFStop.SelectedIndex = 0)
                Invoke(Sub() drpFLoads.SelectedIndex = 1)
                Invoke(Sub() drpFSpeed.SelectedIndex = 0)

                Invoke(Sub() drpRStart.SelectedIndex = 0)
                Invoke(Sub() drpRStop.SelectedIndex = 0)
                Invoke(Sub() drpRLoads.SelectedIndex = 1)
                Invoke(Sub() drpRSpeed.SelectedIndex = 0)

                Invoke(Sub() drpREnd.SelectedIndex = 0)  'reverse starts at last screen
                Invoke(Sub() btnFBufferSpeed.Text = CStr(3))
                Invoke(Sub() btnRBufferSpeed.Text = CStr(3))

        End Select
    End Sub

    ''' <summary>
    ''' Only values 0 and 1 are handled, so passing 2 enables nothing; each case enables that
    ''' direction's four dropdowns and its Add button.
    ''' </summary>
    Private Sub EnableLoadScreenCombos(LoadScreen As Integer) 'On the first and second screens
        Select Case LoadScreen
            Case 0 'Forward
                Invoke(Sub() drpFStart.Enabled = True)
                Invoke(Sub() drpFStop.Enabled = True)
                Invoke(Sub() drpFLoads.Enabled = True)
                Invoke(Sub() drpFSpeed.Enabled = True)
                Invoke(Sub() cmdFAdd.Enabled = True)

            Case 1 'Reverse
                Invoke(Sub() drpRStart.Enabled = True)
                Invoke(Sub() drpRStop.Enabled = True)
                Invoke(Sub() drpRLoads.Enabled = True)
                Invoke(Sub() drpRSpeed.Enabled = True)
                Invoke(Sub() cmdRAdd.Enabled = True)
        End Select


    End Sub

    ''' <summary>
    ''' Binds one load-screen collection to the first sheet of a spread and lays out its twelve
    ''' columns. Clearing DataSource before assigning it again makes the sheet rebind even when the
    ''' same collection is passed again.
    ''' </summary>
    Private Sub SetGrid(fpData As FarPoint.Win.Spread.FpSpread, dataSource As Jalmeria.PatternLoadScreensMicsPerLoad)

        ' Shared by footage columns 8 to 10 so they display numbers with one decimal place through
        ' the "n" format.
        Dim GenType As New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim numFormat As New NumberFormatInfo
        ' Marks the pattern as changed; ReloadPattern calls this method and then resets mChanged
        ' to False, so a fresh load still counts as unchanged.
        mChanged = True
        numFormat.NumberDecimalDigits = 1
        GenType.NumberFormat = numFormat
        GenType.FormatString = "n"
        Application.DoEvents()
        fpData.Sheets(0).DataSource = Nothing
        fpData.Sheets(0).DataSource = dataSource


        fpData.Sheets(0).Columns(0).DataField = "StartText"
        fpData.Sheets(0).Columns(1).DataField = "StopText"

        fpData.Sheets(0).Columns(2).DataField = "Loads"
        fpData.Sheets(0).Columns(3).DataField = "MicsPerLoad"
        fpData.Sheets(0).Columns(4).DataField = "Speed"
        fpData.Sheets(0).Columns(5).DataField = "BufferSpeed"
        fpData.Sheets(0).Columns(6).DataField = "TankText"
        fpData.Sheets(0).Columns(7).DataField = "Crossed"
        fpData.Sheets(0).Columns(8).DataField = "StartFootage"
        fpData.Sheets(0).Columns(8).CellType = GenType
        fpData.Sheets(0).Columns(9).DataField = "EndFootage"
        fpData.Sheets(0).Columns(9).CellType = GenType
        fpData.Sheets(0).Columns(10).DataField = "FeetTravel"
        fpData.Sheets(0).Columns(10).CellType = GenType
        ' In mics-per-load mode (value 1) the total column shows oil per board, otherwise the
        ' plain total.
        If mPattern.MicsPerLoadOnOff = 1 Then
            fpData.Sheets(0).Columns(11).DataField = "TotalOilMicsPerBoard"
        Else
            fpData.Sheets(0).Columns(11).DataField = "TotalOil"
        End If

        ' Limits the sheet to the twelve columns configured above, dropping any further columns.
        fpData.Sheets(0).Columns.Count = 12

        fpData.Sheets(0).Rows.Default.Height = 20
        fpData.Sheets(0).Columns(0).Label = "START"
        fpData.Sheets(0).Columns(1).Label = "STOP"
        fpData.Sheets(0).Columns(2).Label = "LOADS"
        fpData.Sheets(0).Columns(3).Label = "MICS"
        fpData.Sheets(0).Columns(4).Label = "SPEED"
        fpData.Sheets(0).Columns(5).Label = "BUFFER"
        fpData.Sheets(0).Columns(6).Label = "TANK"
        fpData.Sheets(0).Columns(7).Label = "CROSSED"
        fpData.Sheets(0).Columns(8).Label = "START"
        fpData.Sheets(0).Columns(9).Label = "END"
        fpData.Sheets(0).Columns(10).Label = "FEET"
        fpData.Sheets(0).Columns(11).Label = "T.OIL"
        ' The grid is view-only and selects one whole row at a time; edits go through the dropdown
        ' editors.
        fpData.Sheets(0).OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
        fpData.Sheets(0).SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        fpData.Sheets(0).SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row

        fpData.Sheets(0).Columns(0).Width = 36
        fpData.Sheets(0).Columns(1).Width = 31
        fpData.Sheets(0).Columns(2).Width = 40
        fpData.Sheets(0).Columns(3).Width = 30
        fpData.Sheets(0).Columns(4).Width = 39
        fpData.Sheets(0).Columns(5).Width = 42
        ' For the listed models the tank column gets width 0, which hides it while keeping its
        ' binding.
        Select Case mModel
            Case MachineFunctions.MachineAndModel.WalkerF14, MachineFunctions.MachineAndModel.WalkerF15, MachineFunctions.MachineAndModel.WalkerF15A, MachineFunctions.MachineAndModel.WalkerF15C, MachineFunctions.MachineAndModel.FLEXF14, MachineFunctions.MachineAndModel.FLEXF15, MachineFunctions.MachineAndModel.FLEXF15A, MachineFunctions.MachineAndModel.FLEXF15C
                fpData.Sheets(0).Columns(6).Width = 0
            Case Else
                fpData.Sheets(0).Columns(6).Width = 35
        End Select

        fpData.Sheets(0).Columns(7).Width = 56
        fpData.Sheets(0).Columns(8).Width = 37
        fpData.Sheets(0).Columns(9).Width = 32
        fpData.Sheets(0).Columns(10).Width = 36
        fpData.Sheets(0).Columns(11).Width = 40

        ' Oil totals depend on the rows just bound, so they are recomputed after every rebind.
        CalculateOilTotals(mPattern.MicsPerLoadOnOff)

    End Sub

    ''' <summary>
    ''' Builds per-board volume totals for boards 0 to 39, one array per direction, and turns them
    ''' into section averages and ratios for grdTrackZone and grdArrowZone. Every screen adds
    ''' MicsPerLoad times Loads to each board from Start to Stop inclusive; for example Start 2,
    ''' Stop 5, Loads 3 and 50 mics adds 150 to boards 2, 3, 4 and 5. A Start or Stop outside 0 to
    ''' 39 would overrun the arrays.
    ''' </summary>
    Private Sub Ratios()
        Dim ticks(39), ticks1(39) As Single

        'Stupid Naive Way I Did This Loading of Each Screen. Help Me If You Can!
        If mPattern.MicsPerLoadOnOff = 1 Then
            For Each ls As Jalmeria.LoadScreenMicsPerLoad In mPattern.Forwards 'Need tick count on just ticks not tick + loads
                Dim MicsPerLoad As Integer = ls.MicsPerLoad
                For i As Integer = ls.Start To ls.Stop
                    ticks(i) += MicsPerLoad * ls.Loads
                Next
            Next
            For Each ls As Jalmeria.LoadScreenMicsPerLoad In mPattern.Reverses 'Need tick count on just ticks not tick + loads
                If ls.Loads <> 0 Then  'If loads is zero don't count tick count... will reduce avg ticks if intentionally make load 0 on that screen
                    Dim MicsPerLoad As Integer = ls.MicsPerLoad
                    For i As Integer = ls.Start To ls.Stop
                        ticks1(i) += MicsPerLoad * ls.Loads
                    Next
                End If
            Next
        Else
            ' With mics-per-load off, every screen uses the pattern-wide FVPB instead of its own
            ' MicsPerLoad.
            For Each ls As Jalmeria.LoadScreenMicsPerLoad In mPattern.Forwards
                Dim MicsPerLoad As Integer = mPattern.FVPB
                For i As Integer = ls.Start To ls.Stop
                    ticks(i) += MicsPerLoad * ls.Loads
                Next
            Next
            For Each ls As Jalmeria.LoadScreenMicsPerLoad In mPattern.Reverses
                If ls.Loads <> 0 Then
                    Dim MicsPerLoad As Integer = mPattern.FVPB
                    For i As Integer = ls.Start To ls.Stop
                        ticks1(i) += MicsPerLoad * ls.Loads
                    Next
                End If
            Next
        End If

        'Seperate Sections from Pattern must define up to five lines so I can average ticks for each section

        Dim Basesectionticks As Double = (ticks(2) + ticks(3) + ticks(4) + ticks(5) + ticks1(2) + ticks1(3) + ticks1(4) + ticks1(5)) / 4
        ' Each average adds both directions' totals over a run of boards and divides by the board
        ' count, so Section1 covers boards 6 to 10 and divides by 5, just as the base sections
        ' cover four boards and divide by 4.
        Dim Section1ticks As Double = (ticks(6) + ticks(7) + ticks(8) + ticks(9) + ticks(10) + ticks1(6) + ticks1(7) + ticks1(8) + ticks1(9) + ticks1(10)) / 5
        Dim Section2ticks As Double = (ticks(11) + ticks(12) + ticks(13) + ticks(14) + ticks(15) + ticks1(11) + ticks1(12) + ticks1(13) + ticks1(14) + ticks1(15)) / 5
        ' Sections 3 and 4 share board 20, each taking half of it, so each spans 4.5 boards; with
        ' boards 16 to 20 at 100 forward and no reverse, (400 + 50) / 4.5 = 100.
        Dim Section3ticks As Double = (ticks(16) + ticks(17) + ticks(18) + ticks(19) + ticks(20) / 2 + ticks1(16) + ticks1(17) + ticks1(18) + ticks1(19) + ticks1(20) / 2) / 4.5
        Dim Section4ticks As Double = (ticks(21) + ticks(22) + ticks(23) + ticks(24) + ticks(20) / 2 + ticks1(21) + ticks1(22) + ticks1(23) + ticks1(24) + ticks1(20) / 2) / 4.5
        Dim Section5ticks As Double = (ticks(25) + ticks(26) + ticks(27) + ticks(28) + ticks(29) + ticks1(25) + ticks1(26) + ticks1(27) + ticks1(28) + ticks1(29)) / 5
        Dim Section6ticks As Double = (ticks(30) + ticks(31) + ticks(32) + ticks(33) + ticks(34) + ticks1(30) + ticks1(31) + ticks1(32) + ticks1(33) + ticks1(34)) / 5
        Dim BasesectionticksNew As Double = (ticks(35) + ticks(36) + ticks(37) + ticks(38) + ticks1(35) + ticks1(36) + ticks1(37) + ticks1(38)) / 4

        ' TRAtooth totals boards 18 to 22 in both directions, and the other totals cover the
        ' five-board windows 3-7, 8-12, 13-17, 23-27, 28-32 and 33-37.
        Dim TRAtooth As Double = ticks(18) + ticks(19) + ticks(20) + ticks(21) + ticks(22) + ticks1(18) + ticks1(19) + ticks1(20) + ticks1(21) + ticks1(22)
        Dim TPATooth As Double = ticks(3) + ticks(4) + ticks(5) + ticks(6) + ticks(7) + ticks1(3) + ticks1(4) + ticks1(5) + ticks1(6) + ticks1(7)
        Dim TPVATooth As Double = ticks(8) + ticks(9) + ticks(10) + ticks(11) + ticks(12) + ticks1(8) + ticks1(9) + ticks1(10) + ticks1(11) + ticks1(12)
        Dim TPBSTooth As Double = ticks(13) + ticks(14) + ticks(15) + ticks(16) + ticks(17) + ticks1(13) + ticks1(14) + ticks1(15) + ticks1(16) + ticks1(17)
        Dim TPBTooth As Double = ticks(23) + ticks(24) + ticks(25) + ticks(26) + ticks(27) + ticks1(23) + ticks1(24) + ticks1(25) + ticks1(26) + ticks1(27)
        Dim TPBTBTooth As Double = ticks(28) + ticks(29) + ticks(30) + ticks(31) + ticks(32) + ticks1(28) + ticks1(29) + ticks1(30) + ticks1(31) + ticks1(32)
        Dim TPBTBATooth As Double = ticks(33) + ticks(34) + ticks(35) + ticks(36) + ticks(37) + ticks1(33) + ticks1(34) + ticks1(35) + ticks1(36) + ticks1(37)

        ' Each ratio compares the 18-22 window with another window, for example 1000 / 500 = 2;
        ' these are Double divisions, so an empty window yields Infinity or NaN rather than an
        ' exception.
        Dim RATBP As Double = TRAtooth / TPATooth
        Dim RATPVA As Double = TRAtooth / TPVATooth
        Dim RATBS As Double = TRAtooth / TPBSTooth
        Dim RATB As Double = TRAtooth / TPBTooth
        Dim RATBTB As Double = TRAtooth / TPBTBTooth
        Dim RATBTBA As Double = TRAtooth / TPBTBATooth


        ' Ratios go to row 1, columns 1 to 6, rounded to two decimals.
        grdTrackZone.Sheets(0).SetText(1, 1, FormatNumber(RATBP, 2))
        grdTrackZone.Sheets(0).SetText(1, 2, FormatNumber(RATPVA, 2))
        grdTrackZone.Sheets(0).SetText(1, 3, FormatNumber(RATBS, 2))
        grdTrackZone.Sheets(0).SetText(1, 4, FormatNumber(RATB, 2))
        grdTrackZone.Sheets(0).SetText(1, 5, FormatNumber(RATBTB, 2))
        grdTrackZone.Sheets(0).SetText(1, 6, FormatNumber(RATBTBA, 2))


        ' Row 0 receives the section averages unrounded, in their default string form.
        grdArrowZone.Sheets(0).SetText(0, 1, Basesectionticks.ToString)
        grdArrowZone.Sheets(0).SetText(0, 2, Section1ticks.ToString)
        grdArrowZone.Sheets(0).SetText(0, 3, Section2ticks.ToString)
        grdArrowZone.Sheets(0).SetText(0, 4, Section3ticks.ToString)
        grdArrowZone.Sheets(0).SetText(0, 5, Section4ticks.ToString)
        grdArrowZone.Sheets(0).SetText(0, 6, Section5ticks.ToString)
        grdArrowZone.Sheets(0).SetText(0, 7, Section6ticks.ToString)
        grdArrowZone.Sheets(0).SetText(0, 8, BasesectionticksNew.ToString)

        ' The first four ratios divide Section 3 by the other sections and the last four divide
        ' Section 4, so RATNEW4 and RATNEW5 are reciprocals of each other.
        Dim RATNEW1 = Section3ticks / Basesectionticks
        Dim RATNEW2 = Section3ticks / Section1ticks
        Dim RATNEW3 = Section3ticks / Section2ticks
        Dim RATNEW4 = Section3ticks / Section4ticks
        Dim RATNEW5 = Section4ticks / Section3ticks
        Dim RATNEW6 = Section4ticks / Section5ticks
        Dim RATNEW7 = Section4ticks / Section6ticks
        Dim RATNEW8 = Section4ticks / BasesectionticksNew


        ' Row 1 of the arrow grid shows these ratios to two decimals, lined up under the averages
        ' in row 0.
        grdArrowZone.Sheets(0).SetText(1, 1, FormatNumber(RATNEW1.ToString, 2))
        grdArrowZone.Sheets(0).SetText(1, 2, FormatNumber(RATNEW2.ToString, 2))
        grdArrowZone.Sheets(0).SetText(1, 3, FormatNumber(RATNEW3.ToString, 2))
        grdArrowZone.Sheets(0).SetText(1, 4, FormatNumber(RATNEW4.ToString, 2))
        grdArrowZone.Sheets(0).SetText(1, 5, FormatNumber(RATNEW5.ToString, 2))
        grdArrowZone.Sheets(0).SetText(1, 6, FormatNumber(RATNEW6.ToString, 2))
        grdArrowZone.Sheets(0).SetText(1, 7, FormatNumber(RATNEW7.ToString, 2))
        grdArrowZone.Sheets(0).SetText(1, 8, FormatNumber(RATNEW8.ToString, 2))

    End Sub

    ''' <summary>
    ''' Fills the list box with the names of .txt files in the folder and stores full paths in
    ''' strArray. The shared index field moves on only for .txt files, so the slot taken by a path
    ''' of another type is overwritten by the next file, and after the loop index equals the number
    ''' of listed patterns. strArray must be large enough for every file scanned.
    ''' </summary>
    Private Sub ListPatterns(Folder As String, Dropdown As ListBox, strArray As String())
        Dropdown.Items.Clear()
        index = 0

        For Each sFile As String In IO.Directory.GetFiles(AppPath() & Folder)
            strArray(index) = sFile
            ' sIndex points just past the last directory separator and eIndex just past the last
            ' dot; a file with no dot gives eIndex 0, so the whole path is compared and fails the
            ' test.
            Dim sIndex As Integer = sFile.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1
            Dim eIndex As Integer = sFile.LastIndexOf(".") + 1
            ' The comparison is case-sensitive, so ".TXT" files are not listed; the shown name
            ' keeps its extension, for example "Pat1.txt".
            If sFile.Substring(eIndex) = "txt" Then
                Dim s = sFile.Substring(sIndex)
                Dropdown.Items.Add(s)
                index += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Strips the folder and the last extension, so a path ending in "House.Shot.txt" gives
    ''' "House.Shot". A file name with no dot makes Remove receive -1 and throw.
    ''' </summary>
    Private Function GetOnlyPatternNameFromFilePath(FilePath As String) As String 'Jan 11, 2016
        Dim space As Integer = FilePath.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1
        Dim period As Integer = FilePath.LastIndexOf(".") + 1
        Dim ext As String = FilePath.Substring(period)
        Dim pName As String = FilePath.Substring(space)
        period = pName.LastIndexOf(".")
        Return pName.Remove(period)

    End Function

    ''' <summary>
    ''' Copies the current mPattern into every editor and grid, correcting a few out-of-range values
    ''' in the pattern itself along the way.
    ''' </summary>
    Private Sub ReloadPattern()
        mIsLoading = True
        lblPatternName.Text = mPattern.Pattern 'Only change when first loading the pattern
        txtNotes.Text = mPattern.Notes

        With grdSettings.ActiveSheet
            .SetText(0, 1, mPattern.FVPB.ToString)
            .SetText(1, 1, mPattern.Travel.ToString)
            .SetText(2, 1, mPattern.RTravel.ToString)

            ' The listed models leave the clean-oil row and operation-mode text untouched; all
            ' other models fill them.
            Select Case mModel
                Case MachineFunctions.MachineAndModel.WalkerF40, MachineFunctions.MachineAndModel.WalkerF41, MachineFunctions.MachineAndModel.WalkerF41A, MachineFunctions.MachineAndModel.WalkerF42, MachineFunctions.MachineAndModel.WalkerF43, MachineFunctions.MachineAndModel.WalkerF43A, MachineFunctions.MachineAndModel.WalkerF44, MachineFunctions.MachineAndModel.WalkerF44A, MachineFunctions.MachineAndModel.WalkerF27A, MachineFunctions.MachineAndModel.WalkerF45, MachineFunctions.MachineAndModel.WalkerF45A, MachineFunctions.MachineAndModel.FLEXF40, MachineFunctions.MachineAndModel.FLEXF41, MachineFunctions.MachineAndModel.FLEXF41A, MachineFunctions.MachineAndModel.FLEXF42, MachineFunctions.MachineAndModel.FLEXF43, MachineFunctions.MachineAndModel.FLEXF43A, MachineFunctions.MachineAndModel.FLEXF44, MachineFunctions.MachineAndModel.FLEXF44A, MachineFunctions.MachineAndModel.FLEXF27A, MachineFunctions.MachineAndModel.FLEXF45, MachineFunctions.MachineAndModel.FLEXF45A
                Case Else
                    .SetText(3, 1, mPattern.CleanOilBoth.ToString)
                    SetOperationModeText(mPattern.CleanOilBoth)

            End Select
            ' The buffer drop may not exceed forward travel, for example a drop of 45 with travel
            ' 40 becomes 40, and the pattern keeps the corrected value.
            If mPattern.AdvanceBufferDrop > mPattern.Travel Then mPattern.AdvanceBufferDrop = mPattern.Travel
            .SetText(4, 1, mPattern.AdvanceBufferDrop.ToString)
            ' Values above 1 become 0, so SetGrid and Ratios afterwards see mode 1 or a value that
            ' is not 1.
            If mPattern.MicsPerLoadOnOff > 1 Then mPattern.MicsPerLoadOnOff = 0
            .SetText(5, 1, mPattern.MicsPerLoadOnOff.ToString)
            SetMicsPerLoadText(mPattern.MicsPerLoadOnOff)

            ' A cleaner percent of 0 or above 40 is replaced by 1 in both the grid and the
            ' pattern, for example 55 becomes 1.
            If mPattern.CleanerVolPercent = 0 Or mPattern.CleanerVolPercent > 40 Then
                .SetText(6, 1, "1")
                mPattern.CleanerVolPercent = 1
                .SetText(6, 3, SetCleanerPerCentText(mPattern.CleanerVolPercent))
            Else
                .SetText(6, 1, mPattern.CleanerVolPercent.ToString)
                .SetText(6, 3, SetCleanerPerCentText(mPattern.CleanerVolPercent))
            End If

            .SetText(7, 1, mPattern.CleanerRatioMainMix.ToString)
            .SetText(7, 3, SetCleanerRatioText(mPattern.CleanerRatioMainMix))
            .SetText(8, 1, mPattern.CleanerRatioBackEndMix.ToString)
            .SetText(8, 3, SetCleanerRatioText(mPattern.CleanerRatioBackEndMix))
            .SetText(9, 1, mPattern.CleanerRatioBackEndDistance.ToString)

            .SetText(10, 1, mPattern.TankSelection.ToString)
            .SetText(10, 3, SetTankSelectionText(mPattern.TankSelection))

            ' Tank selection 10 is the value that sets IsBothTanks.
            IsBothTanks = (mPattern.TankSelection = 10)

            ' Conditioner names always come from the application settings, overwriting whatever
            ' the pattern held.
            mPattern.TankACondioner = My.Settings.TankA
            mPattern.TankBCondioner = My.Settings.TankB
            .SetText(11, 1, mPattern.TankACondioner)
            .SetText(12, 1, mPattern.TankBCondioner)
        End With
        SetMicsPerBoardUI(mPattern.MicsPerLoadOnOff)
        ' Editors are reset before the grids are bound, so the dropdowns start at their defaults
        ' for the new pattern.
        SetLoadScreenCombos(0)
        SetLoadScreenCombos(1)
        cmdFAdd.Text = "ADD"
        EnableLoadScreenCombos(0)
        cmdFCancel.Enabled = False
        cmdRAdd.Text = "ADD"
        SetGrid(fpForward, mPattern.Forwards)
        SetGrid(FpReverse, mPattern.Reverses)
        EnableLoadScreenCombos(1)
        cmdRCancel.Enabled = False
        ' The flags are cleared only after SetGrid has run, undoing the mChanged = True that
        ' SetGrid sets.
        mIsLoading = False
        mChanged = False
        doBalloon("Read Successful", 4)
        DoPaint()
        PopulateCompositeGraph()
        ' Ratios and the final oil totals run last because they read the screens bound above.
        Ratios()
        CalculateOilTotals(mPattern.MicsPerLoadOnOff)
    End Sub


    'Fix 1 Save Pattern After Changing Name
    Private Function SetPatternName() As String
        ' The dialog's result is returned however the dialog was closed, since no DialogResult is
        ' checked; Using disposes the dialog after InputResult has been read.
        Using p As New InputBox("Enter Name For Pattern")
            p.ShowDialog()
            Return p.InputResult
        End Using
    End Function


End Class
