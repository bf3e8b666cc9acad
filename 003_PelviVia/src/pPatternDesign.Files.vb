' Runs the pattern lifecycle of this control: creating a blank pattern, asking whether to save
' unsaved edits, saving to a chosen or remembered file, and opening a pattern file into the
' screen. Every entry point that replaces the current pattern first calls CheckChanged.
' CheckChanged may save through SavePattern, and it sets OpenNextPattern to say whether the caller
' may go on. Creating and opening share one sequence: set mIsLoading, fill mPattern and the
' settings grid, rebuild the forward and reverse grids and combos, clear mIsLoading and mChanged,
' then repaint and refresh the graph and ratios. Folder and last-file choices persist in
' My.Settings.
Imports MachineFunctions
Imports System.IO

Partial Public Class pPatternDesign
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region " New and Open Patterns"

    ''' <summary>
    ''' Asks for a name through SetPatternName. The new pattern object replaces mPattern only once
    ''' a name is given, so a cancelled or empty name keeps the open pattern.
    ''' </summary>
    Private Sub NewPattern()
        'Check To See If Any Changes Need To be saved
        Dim X As Boolean = CheckChanged()

        ' X is True when nothing is unsaved, when the user saved successfully, or when the user
        ' chose not to save; False leaves the open pattern untouched.
        If X Then

            EditDropBrush = True
            grdSettings.Enabled = True

            ' Trim turns a name made only of spaces into an empty string, which is then treated
            ' like a cancelled prompt.
            Dim NewPatternName = Trim(SetPatternName())

            ' An empty name ends the method with mPattern, the labels and the grids as they were.
            If Not NewPatternName = "" Then
                mIsLoading = True
                ' mIsLoading is raised before the new object is assigned and is lowered only after
                ' all grids and combos are filled.
                mPattern = New PatternMicsPerLoad

                'Do Everything
                lblPatternName.Text = NewPatternName
                mPattern.Pattern = NewPatternName

                'Pattern Name
                If lblPatternName.Text = "" Then
                    doBalloon("Pattern Must Have a Name", 3)
                End If


                txtNotes.Text = mPattern.Notes.ToString

                'Load UI Settings
                With mPattern
                    ' DefaultMicroLiters is compared as text; when it is unset it is stored as 40
                    ' and saved, so later calls find a value.
                    If My.Settings.DefaultMicroLiters = "" Then
                        My.Settings.DefaultMicroLiters = 40
                        My.Settings.Save()
                    End If
                    ' Here the forwards volume comes from the saved default setting, whereas the
                    ' named overload reads it from settings grid row 0.
                    .FVPB = CInt(My.Settings.DefaultMicroLiters)
                    .Travel = grdSettings.ActiveSheet.GetText(1, 1)

                    ' LDSTravel is Travel scaled by 12, so a grid travel of 40 gives an LDSTravel
                    ' of 480.
                    .LDSTravel = .Travel * 12

                    .RTravel = grdSettings.ActiveSheet.GetText(2, 1)
                    ' Every listed Walker and FLEX model leaves CleanOilBoth at the value the new
                    ' PatternMicsPerLoad gives it; only models outside the list take it from
                    ' settings grid row 3.
                    Select Case mModel
                        Case MachineAndModel.WalkerF40

                        Case MachineAndModel.WalkerF41

                        Case MachineAndModel.WalkerF41A

                        Case MachineAndModel.WalkerF42

                        Case MachineAndModel.WalkerF43

                        Case MachineAndModel.WalkerF43A

                        Case MachineAndModel.WalkerF44

                        Case MachineAndModel.WalkerF44A

                        Case MachineAndModel.WalkerF27A

                        Case MachineAndModel.WalkerF45

                        Case MachineAndModel.WalkerF45A

                        Case MachineAndModel.FLEXF40

                        Case MachineAndModel.FLEXF41

                        Case MachineAndModel.FLEXF41A

                        Case MachineAndModel.FLEXF42

                        Case MachineAndModel.FLEXF43

                        Case MachineAndModel.FLEXF43A

                        Case MachineAndModel.FLEXF44

                        Case MachineAndModel.FLEXF44A

                        Case MachineAndModel.FLEXF27A

                        Case MachineAndModel.FLEXF45

                        Case MachineAndModel.FLEXF45A

                        Case Else
                            .CleanOilBoth = grdSettings.ActiveSheet.GetText(3, 1)

                    End Select

                    ' 456 is 38 multiplied by 12, the same factor used to derive LDSTravel from
                    ' Travel.
                    .AdvanceBufferDrop = 38
                    .LDSAdvancedBufferDrop = 456


                    ' Only the exact text "ON" in row 5, column 3 switches the option on (1); any
                    ' other text, including an empty cell, gives 0.
                    If grdSettings.ActiveSheet.GetText(5, 3) = "ON" Then
                        .MicsPerLoadOnOff = 1
                    Else
                        .MicsPerLoadOnOff = 0
                    End If

                    ' Cleaner settings start from fixed values and from the saved default ratio
                    ' and tank conditioner settings, not from the grid.
                    .CleanerVolPercent = 1
                    .CleanerRatioMainMix = My.Settings.DefaultCleanerRatio
                    .CleanerRatioBackEndMix = My.Settings.DefaultCleanerRatio
                    .CleanerRatioBackEndDistance = 59
                    .TankACondioner = My.Settings.TankA
                    .TankBCondioner = My.Settings.TankB
                End With

                'Set up the Grids
                SetGrid(fpForward, mPattern.Forwards)
                SetGrid(FpReverse, mPattern.Reverses)

                'Forward Screen
                Me.SetLoadScreenCombos(0)

                'Reverse Screen
                Me.SetLoadScreenCombos(1)

                'Enable Combos
                cmdFAdd.Text = "ADD"

                ' The combos are set up before they are enabled, and the Cancel buttons are
                ' disabled because no row is being edited in a fresh pattern.
                EnableLoadScreenCombos(0)
                cmdFCancel.Enabled = False

                cmdRAdd.Text = "ADD"
                EnableLoadScreenCombos(1)
                cmdRCancel.Enabled = False

                ' The totals labels are reset to zero because the new pattern's forward and
                ' reverse grids hold no loads yet.
                lblOVF.Text = "00.00"
                lblBCF.Text = "0"
                lblOVR.Text = "00.00"
                lblBCR.Text = "0"
                lblOVT.Text = "00.00"
                lblBCT.Text = "0"

                ' mChanged is cleared after mIsLoading so that the filling above does not leave
                ' the new pattern marked as edited.
                mIsLoading = False

                mChanged = False

                ' Painting, the composite graph and Ratios run last so they read the finished
                ' mPattern and grids.
                DoPaint()

                Call PopulateCompositeGraph()
                Ratios()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same creation sequence as the prompting overload, but takes the name from the
    ''' caller and reads the forwards volume from the settings grid.
    ''' </summary>
    Private Sub NewPattern(ByVal PatternName As String)
        'Check To See If Any Changes Need To be saved
        Dim X As Boolean = CheckChanged()

        If X = True Then

            EditDropBrush = True
            grdSettings.Enabled = True
            ' mIsLoading is raised and mPattern is replaced before the name is checked, so both
            ' happen even when PatternName is empty or blank.
            mIsLoading = True

            'Do Everything
            mPattern = New PatternMicsPerLoad

            ' Only leading and trailing spaces are trimmed; inner text is stored as given.
            Dim NewPatternName As String = Trim(PatternName)

            If NewPatternName <> "" Then

                'Do Everything
                lblPatternName.Text = NewPatternName
                mPattern.Pattern = NewPatternName

                'Pattern Name
                If lblPatternName.Text = "" Then
                    doBalloon("Pattern Must Have a Name", 3)
                End If

                txtNotes.Text = mPattern.Notes

                'Load UI Settings
                With mPattern
                    ' The default volume setting is still filled in when empty, although this
                    ' overload does not read it afterwards.
                    If My.Settings.DefaultMicroLiters = "" Then
                        My.Settings.DefaultMicroLiters = 40
                        My.Settings.Save()
                    End If
                    ' The forwards volume is read from settings grid row 0, column 1 rather than
                    ' from the saved default.
                    .FVPB = grdSettings.ActiveSheet.GetText(0, 1)
                    .Travel = grdSettings.ActiveSheet.GetText(1, 1)
                    .LDSTravel = .Travel * 12
                    .RTravel = grdSettings.ActiveSheet.GetText(2, 1)
                    ' As in the other overload, only models outside the listed Walker and FLEX
                    ' values copy the clean/oil mode from grid row 3.
                    Select Case mModel
                        Case MachineAndModel.WalkerF40

                        Case MachineAndModel.WalkerF41

                        Case MachineAndModel.WalkerF41A

                        Case MachineAndModel.WalkerF42

                        Case MachineAndModel.WalkerF43

                        Case MachineAndModel.WalkerF43A

                        Case MachineAndModel.WalkerF44

                        Case MachineAndModel.WalkerF44A

                        Case MachineAndModel.WalkerF27A

                        Case MachineAndModel.WalkerF45

                        Case MachineAndModel.WalkerF45A

                        Case MachineAndModel.FLEXF40

                        Case MachineAndModel.FLEXF41

                        Case MachineAndModel.FLEXF41A

                        Case MachineAndModel.FLEXF42

                        Case MachineAndModel.FLEXF43

                        Case MachineAndModel.FLEXF43A

                        Case MachineAndModel.FLEXF44

                        Case MachineAndModel.FLEXF44A

                        Case MachineAndModel.FLEXF27A

                        Case MachineAndModel.FLEXF45

                        Case MachineAndModel.FLEXF45A

                        Case Else
                            .CleanOilBoth = grdSettings.ActiveSheet.GetText(3, 1)

                    End Select


                    .AdvanceBufferDrop = 38
                    .LDSAdvancedBufferDrop = 456

                    ' Same rule as above: "ON" in row 5, column 3 gives 1, and anything else gives
                    ' 0.
                    If grdSettings.ActiveSheet.GetText(5, 3) = "ON" Then
                        .MicsPerLoadOnOff = 1
                    Else
                        .MicsPerLoadOnOff = 0
                    End If
                    .CleanerVolPercent = 1
                    .CleanerRatioMainMix = My.Settings.DefaultCleanerRatio
                    .CleanerRatioBackEndMix = My.Settings.DefaultCleanerRatio
                    .CleanerRatioBackEndDistance = 59
                    .TankACondioner = My.Settings.TankA
                    .TankBCondioner = My.Settings.TankB
                End With

                'Set up the Grids
                SetGrid(fpForward, mPattern.Forwards)
                SetGrid(FpReverse, mPattern.Reverses)

                'Forward Screen
                Call SetLoadScreenCombos(0)

                'Reverse Screen
                Call SetLoadScreenCombos(1)

                'Enable Combos
                cmdFAdd.Text = "ADD"

                EnableLoadScreenCombos(0)
                cmdFCancel.Enabled = False

                cmdRAdd.Text = "ADD"
                EnableLoadScreenCombos(1)
                cmdRCancel.Enabled = False

                lblOVF.Text = "00.00"
                lblBCF.Text = "0"
                lblOVR.Text = "00.00"
                lblBCR.Text = "0"
                lblOVT.Text = "00.00"
                lblBCT.Text = "0"

                mIsLoading = False

                mChanged = False

                DoPaint()

                Call PopulateCompositeGraph()
                Ratios()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the caller may replace the current pattern. With no unsaved changes it
    ''' returns True at once. Otherwise it asks the user and sets both its result and
    ''' OpenNextPattern: Yes saves (True only if validation and the save succeed), No discards
    ''' (True), and Cancel stops (False).
    ''' </summary>
    Private Function CheckChanged() As Boolean
        Dim mReturn As Boolean
        Dim Gresponse As DialogResult
        Dim PatternError As String

        'Check to see if the pattern is good before saving
        PatternError = mPattern.Validate

        ' Validation runs before this check, so the pattern is validated even when nothing has
        ' changed.
        If mChanged = True Then
            msg = "Pattern has changed, do you want to Save changes?"

            ' The answer decides both the return value and OpenNextPattern, which
            ' OpenPatternFromDropDown also checks.
            Gresponse = DoQuestionBalloon(msg, "OK")
            If Gresponse = DialogResult.Yes Then
                ' A Yes answer on an invalid pattern refuses to save and blocks the switch, so
                ' broken edits are not written to disk.
                If PatternError = "" Then
                    mReturn = SavePattern(True)
                    If mReturn = True Then
                        OpenNextPattern = True
                        CheckChanged = True
                    Else
                        OpenNextPattern = False
                        CheckChanged = False
                    End If
                Else
                    doBalloon("Pattern Error", 3)
                    OpenNextPattern = False
                    CheckChanged = False
                End If
            ElseIf Gresponse = DialogResult.Cancel Then
                OpenNextPattern = False
                CheckChanged = False
            ElseIf Gresponse = DialogResult.No Then
                OpenNextPattern = True
                CheckChanged = True
            Else
                ' Any answer other than Yes, No or Cancel lets the caller go on and leaves
                ' OpenNextPattern as it was.
                CheckChanged = True
            End If
        Else
            ' Returning here skips the prompt and leaves OpenNextPattern unchanged.
            Return True
        End If
    End Function

    ''' <summary>
    ''' Saves mPattern after validation and returns True on success. A pattern with an empty Path
    ''' goes through a save dialog; one with a Path is written straight back to it. The balloon flag
    ''' controls only the success message, while every failure shows one.
    ''' </summary>
    Private Function SavePattern(ByVal balloon As Boolean) As Boolean

        Dim PatternError As String = mPattern.Validate

        Dim mSave As New SaveFileDialog

        If PatternError = "" Then
            ' An empty Path means the user must choose a file before anything is written.
            If mPattern.Path = "" Then
                'Figure out a default patch to see
                Dim sTmpPath As String = My.Settings.InitialDirectory
                mSave.InitialDirectory = sTmpPath

                ' An empty saved folder falls back to the Patterns folder under AppPath(), and
                ' that fallback is stored so later dialogs start there.
                If sTmpPath = "" Then
                    mSave.InitialDirectory = AppPath() & "Patterns"
                    My.Settings.InitialDirectory = AppPath() & "Patterns"
                    My.Settings.Save()
                End If

                mSave.Filter = "Pattern Files (*.txt)|*.*|All Files|*.*"
                mSave.DefaultExt = "txt"
                mSave.AddExtension = True

                ' The suggested file name is the trimmed pattern name with backslash, slash, dot
                ' and asterisk removed, so "Lane 4.5/Oil" is offered as "Lane 45Oil".
                mSave.FileName = Trim(lblPatternName.Text)

                mSave.FileName = mSave.FileName.Replace("\", "")
                mSave.FileName = mSave.FileName.Replace("/", "")
                mSave.FileName = mSave.FileName.Replace(".", "")
                mSave.FileName = mSave.FileName.Replace("*", "")

                ' The dialog runs before the name check, so the name tested below is whatever the
                ' dialog returned.
                Dim ButtonPushed = mSave.ShowDialog

                ' A save needs both a non-empty file name and an OK press; if either is missing,
                ' the method returns False without touching the pattern.
                If Not mSave.FileName = "" Then
                    If ButtonPushed = DialogResult.OK Then
                        Try
                            ' The folder check compares upper-cased paths, so it matches the
                            ' Preloaded folder under AppPath() in any letter case, but not its
                            ' subfolders.
                            Dim Blah As New FileInfo(mSave.FileName)
                            'Prevent files from being saved into the PreloadedPatterns path
                            If Blah.DirectoryName.ToUpper = AppPath().ToUpper & "PRELOADED" Then
                                doBalloon("Patterns can't be saved in the Preloaded Patterns folder", 3)
                                Return False
                            End If
                            ' The pattern is saved to the chosen file path, as Save As does.
                            mPattern.SaveAsTC(Trim(mSave.FileName))
                            mChanged = False
                            ' Only this dialog branch records the file as the last opened pattern;
                            ' the direct save below does not touch that setting.
                            My.Settings.LastPatternOpened = mSave.FileName
                            My.Settings.Save()
                            If balloon = True Then doBalloon("Pattern Saved", 3)
                            Return True
                        Catch ex As Exception
                            doBalloon("Pattern couldn't be saved", 3)
                            Return False
                        End Try
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                ' With a known Path, no dialog is shown and the Preloaded folder check is not
                ' applied.
                Try
                    mPattern.SaveAsTC(Trim(mPattern.Path))
                    mChanged = False
                    If balloon = True Then doBalloon("Pattern Saved", 3)
                    Return True
                Catch ex As Exception
                    doBalloon("Pattern couldn't be saved", 3)
                    Return False
                End Try
            End If
        Else
            doBalloon(PatternError & " Pattern Error", 5)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Saves under a file name the user picks, renames the pattern after that file, and remembers
    ''' the chosen folder for the next dialog. It returns nothing, so outcomes are reported only
    ''' through balloons.
    ''' </summary>
    Private Sub SavePatternAs()

        Dim PatternError As String = mPattern.Validate

        Dim mSave As New SaveFileDialog

        mSave.Filter = "Pattern Files (*.txt)|*.*|All Files|*.*"
        mSave.DefaultExt = "txt"

        Dim sTmpPath As String = My.Settings.InitialDirectory
        mSave.InitialDirectory = sTmpPath

        ' Same empty-folder fallback as in SavePattern.
        If sTmpPath = "" Then
            mSave.InitialDirectory = AppPath() & "Patterns"
            My.Settings.InitialDirectory = AppPath() & "Patterns"
            My.Settings.Save()
        End If

        ' The dialog is prepared before validation, but an invalid pattern shows its error and
        ' never opens the dialog.
        If PatternError = "" Then
            mSave.FileName = lblPatternName.Text
            mSave.AddExtension = True

            Dim ButtonPushed = mSave.ShowDialog

            If Not mSave.FileName = "" Then
                If ButtonPushed = DialogResult.OK Then
                    Try
                        Dim FI As New System.IO.FileInfo(mSave.FileName)
                        ' The pattern's name is taken from the chosen path before saving, so the
                        ' file written and the label both carry the new name.
                        mPattern.Pattern = GetOnlyPatternNameFromFilePath(mSave.FileName)
                        mPattern.SaveAsTC(Trim(mSave.FileName))
                        mChanged = False
                        ' Storing the chosen folder makes the next save dialog, in either method,
                        ' open there.
                        My.Settings.InitialDirectory = FI.DirectoryName
                        My.Settings.LastPatternOpened = mSave.FileName
                        My.Settings.Save()
                        doBalloon("Pattern Saved", 3)
                        lblPatternName.Text = mPattern.Pattern
                        lblPatternName.Text = mPattern.Pattern
                    Catch ex As Exception
                        doBalloon("Pattern couldn't be saved", 3)
                    End Try
                End If
            End If
        Else
            doBalloon(PatternError & " Pattern Error", 5)
        End If

    End Sub

    ''' <summary>
    ''' Loads the pattern file at Path into mPattern and pushes its values into the settings grid,
    ''' notes box, forward and reverse grids and combos. It then records Path as the last pattern
    ''' opened.
    ''' </summary>
    Private Sub OpenPatternFromDropDown(ByVal Path As String)

        ' Goes ahead unless CheckChanged is False and OpenNextPattern is also False. A Cancel
        ' answer, a failed save and a pattern error set OpenNextPattern to False.
        If Not (CheckChanged() = False And OpenNextPattern = False) Then

            EditDropBrush = False
            grdSettings.Enabled = True
            mIsLoading = True

            Try
                ' A throwaway object opens the file first, so an unreadable file is caught here
                ' before mPattern is touched.
                Dim temp As New PatternMicsPerLoad
                temp.OpenPatternFromFile(Path)
            Catch ex As Exception

                ' On failure the user picks another pattern from a list. An empty choice abandons
                ' the open; otherwise the method calls itself with the chosen path and returns.
                Dim ppl As New PopPatternList
                ppl.ShowDialog()
                If ppl.SelectedPattern = "" Then
                    mIsLoading = False
                    Exit Sub
                Else
                    OpenPatternFromDropDown(ppl.SelectedPattern)
                    mIsLoading = False
                    Exit Sub
                End If

            End Try

            'This is where we do everything
            mPattern.OpenPatternFromFile(Path)

            ' Control updates go through Me.Invoke so they run on the control's own thread.
            Me.Invoke(Sub() lblPatternName.Text = mPattern.Pattern)

            ' Notes may hold markup. Tags and the named quote and ellipsis entities are dropped,
            ' not converted, so "Don&rsquo;t" shows as "Dont".
            Dim mInNotes As String = StripTags(mPattern.Notes).Replace("&ldquo;", "").Replace("&lsquo;", "").Replace("&rdquo;", "").Replace("&hellip;", "")

            Dim mOutNotes As String = mInNotes.Replace("&rsquo;", "")

            Me.Invoke(Sub() txtNotes.Text = mOutNotes)

            ' Rows of the settings grid map to pattern fields in column 1, with a readable
            ' description in column 3 for the rows that have one.
            With grdSettings.ActiveSheet
                .SetText(0, 1, mPattern.FVPB.ToString)
                .SetText(1, 1, mPattern.Travel.ToString)
                .SetText(2, 1, mPattern.RTravel.ToString)
                ' Only models outside the listed Walker and FLEX values show the clean/oil mode in
                ' row 3.
                Select Case mModel
                    Case MachineAndModel.WalkerF40

                    Case MachineAndModel.WalkerF41

                    Case MachineAndModel.WalkerF41A

                    Case MachineAndModel.WalkerF42

                    Case MachineAndModel.WalkerF43

                    Case MachineAndModel.WalkerF43A

                    Case MachineAndModel.WalkerF44

                    Case MachineAndModel.WalkerF44A

                    Case MachineAndModel.WalkerF27A

                    Case MachineAndModel.WalkerF45

                    Case MachineAndModel.WalkerF45A

                    Case MachineAndModel.FLEXF40

                    Case MachineAndModel.FLEXF41

                    Case MachineAndModel.FLEXF41A

                    Case MachineAndModel.FLEXF42

                    Case MachineAndModel.FLEXF43

                    Case MachineAndModel.FLEXF43A

                    Case MachineAndModel.FLEXF44

                    Case MachineAndModel.FLEXF44A

                    Case MachineAndModel.FLEXF27A

                    Case MachineAndModel.FLEXF45

                    Case MachineAndModel.FLEXF45A

                    Case Else
                        .SetText(3, 1, mPattern.CleanOilBoth.ToString)
                        Me.SetOperationModeText(mPattern.CleanOilBoth)

                End Select

                'LDS Advance buffer drop error fix
                If mPattern.LDSAdvancedBufferDrop > mPattern.LDSTravel Then
                    ' LDSAdvancedBufferDrop is capped at LDSTravel, so a stored 456 with an
                    ' LDSTravel of 360 becomes 360. The capped value stays in mPattern and is not
                    ' shown in the grid.
                    mPattern.LDSAdvancedBufferDrop = mPattern.LDSTravel
                End If
                .SetText(4, 1, mPattern.AdvanceBufferDrop.ToString)
                ' Values above 1 are reset to 0, so a stored 2 reads as off; 0 and 1 pass through
                ' unchanged.
                If mPattern.MicsPerLoadOnOff > 1 Then mPattern.MicsPerLoadOnOff = 0

                .SetText(5, 1, mPattern.MicsPerLoadOnOff.ToString)
                Call SetMicsPerLoadText(mPattern.MicsPerLoadOnOff)

                ' A cleaner volume of 0 or above 40 is replaced by 1 in both mPattern and the
                ' grid; a value such as 25 is kept as stored.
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
                ' A tank selection of 10 sets IsBothTanks; any other value clears it.
                IsBothTanks = (mPattern.TankSelection = 10)
                .SetText(11, 1, mPattern.TankACondioner)
                .SetText(12, 1, mPattern.TankBCondioner)
            End With

            Call SetMicsPerBoardUI(mPattern.MicsPerLoadOnOff)
            Call SetOperationModeText(mPattern.CleanOilBoth)

            ' Pending window messages are processed so the grid edits above are handled before the
            ' load grids are rebuilt.
            Application.DoEvents()

            'Set up the Grids
            Me.Invoke(Sub() SetGrid(fpForward, mPattern.Forwards))
            Me.Invoke(Sub() SetGrid(FpReverse, mPattern.Reverses))

            'Forward Screen
            Call SetLoadScreenCombos(0)

            'Reverse Screen
            Call SetLoadScreenCombos(1)

            'Enable Combos
            Me.Invoke(Sub() cmdFAdd.Text = "ADD")

            EnableLoadScreenCombos(0)

            Me.Invoke(Sub() cmdFCancel.Enabled = False)

            Me.Invoke(Sub() cmdRAdd.Text = "ADD")
            EnableLoadScreenCombos(1)
            Me.Invoke(Sub() cmdRCancel.Enabled = False)

            ' mIsLoading is cleared before mChanged is reset, so the loaded pattern starts out
            ' unchanged.
            mIsLoading = False

            mChanged = False

            Ratios()

            DoPaint()

            Call PopulateCompositeGraph()

            ' The path is stored only after the load above, never for a file that failed to open
            ' in the trial read.
            My.Settings.LastPatternOpened = Path
            My.Settings.Save()
        End If
    End Sub

#End Region

End Class
