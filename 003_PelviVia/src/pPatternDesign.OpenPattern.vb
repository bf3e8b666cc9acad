' Loads a user-chosen pattern file into the pattern-design control and draws a composite graph of
' how much each board position receives. OpenPattern first parses the file into a throwaway object
' to test it, then loads it again into mPattern. It then copies the settings into the settings
' grid, forcing a few values into range, and rebuilds the forward and reverse load grids. Last it
' calls Ratios, DoPaint and PopulateCompositeGraph. The graph reads mPattern and IsBothTanks, so
' it must run after both are set. A small helper shows or hides seven view buttons together.
Option Strict Off
Imports PelviVia.Jalmeria

Partial Public Class pPatternDesign
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Pattern File"
    ''' <summary>
    ''' Runs the whole open sequence: guard against losing edits, pick a file, test-parse it,
    ''' remember its folder, load it into mPattern, fill the settings grid and load grids, then
    ''' clear the loading and changed flags and redraw.
    ''' </summary>
    Private Sub OpenPattern()
        Dim dlg As New OpenFileDialog
        ' And does not short-circuit, so CheckChanged is always called. The method exits only when
        ' CheckChanged returns False and OpenNextPattern is False. When OpenNextPattern is True,
        ' the open goes ahead whatever CheckChanged returned.
        If Not CheckChanged() And OpenNextPattern = False Then Exit Sub
        EditDropBrush = False
        grdSettings.Enabled = True
        ' An empty saved folder falls back to the Patterns folder under the application path.
        If My.Settings.InitialDirectory = "" Then
            dlg.InitialDirectory = AppPath() & "Patterns"
        Else
            dlg.InitialDirectory = My.Settings.InitialDirectory
        End If
        ' Both filter entries use *.*, so the "Pattern Files (*.txt)" choice does not limit the
        ' list to .txt files.
        dlg.Filter = "Pattern Files (*.txt)|*.*|All Files|*.*"
        dlg.DefaultExt = "*.*"
        dlg.RestoreDirectory = True
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' mIsLoading is raised before anything is written to the grid. The failure path below
            ' lowers it again before leaving.
            mIsLoading = True
            Try
                ' The file is parsed first into a separate instance, so a file that throws never
                ' reaches mPattern or the screen.
                Dim p As New PatternMicsPerLoad
                p.OpenPatternFromFile(dlg.FileName)
                ' Only the folder part is remembered for the next open, e.g.
                ' "C:\Patterns\House.txt" gives "C:\Patterns". A name with no separator makes
                ' Substring throw, which is reported as an invalid pattern file.
                Dim lat As Integer = dlg.FileName.LastIndexOf(IO.Path.DirectorySeparatorChar)
                Dim int As String = dlg.FileName.Substring(0, lat)
                My.Settings.InitialDirectory = int
                My.Settings.LastPatternOpened = dlg.FileName
                My.Settings.Save()
            Catch ex As Exception
                ' Any exception in the Try lands here, including one from saving the settings. The
                ' method then returns with mPattern and the grid left as they were.
                doBalloon("Invalid Pattern File", 3)
                mIsLoading = False
                Exit Sub
            End Try
            ' The same file is parsed a second time, now into the pattern the screen works on.
            mPattern.OpenPatternFromFile(dlg.FileName)
            mPatternPath = dlg.FileName
            lblPatternName.Text = mPattern.Pattern
            txtNotes.Text = mPattern.Notes
            ' Settings rows 0 to 12 each hold a raw value in column 1. Some rows also hold
            ' readable text in column 3, built by the Set...Text helpers.
            With grdSettings.ActiveSheet
                .SetText(0, 1, mPattern.FVPB.ToString)
                .SetText(1, 1, mPattern.Travel.ToString)
                .SetText(2, 1, mPattern.RTravel.ToString)
                ' For the listed F models, row 3 and the operation-mode text are left as they
                ' were, so the file's CleanOilBoth value is not shown.
                Select Case mModel
                    Case MachineFunctions.MachineAndModel.FLEXF40, MachineFunctions.MachineAndModel.FLEXF41, MachineFunctions.MachineAndModel.FLEXF41A, _
                      MachineFunctions.MachineAndModel.FLEXF42, MachineFunctions.MachineAndModel.FLEXF43, MachineFunctions.MachineAndModel.FLEXF43A, _
                      MachineFunctions.MachineAndModel.FLEXF44, MachineFunctions.MachineAndModel.FLEXF44A, MachineFunctions.MachineAndModel.FLEXF27A, _
                      MachineFunctions.MachineAndModel.FLEXF45, MachineFunctions.MachineAndModel.FLEXF45A, _
                      MachineFunctions.MachineAndModel.WalkerF40, MachineFunctions.MachineAndModel.WalkerF41, MachineFunctions.MachineAndModel.WalkerF41A, _
                      MachineFunctions.MachineAndModel.WalkerF42, MachineFunctions.MachineAndModel.WalkerF43, MachineFunctions.MachineAndModel.WalkerF43A, _
                      MachineFunctions.MachineAndModel.WalkerF44, MachineFunctions.MachineAndModel.WalkerF44A, MachineFunctions.MachineAndModel.WalkerF27A, _
                      MachineFunctions.MachineAndModel.WalkerF45, MachineFunctions.MachineAndModel.WalkerF45A
                        ' Don't write the settings, as certain F models do not 'hold' CO conditioning. 
                    Case Else
                        .SetText(3, 1, mPattern.CleanOilBoth.ToString)
                        SetOperationModeText(mPattern.CleanOilBoth)
                End Select
                ' Clamped before row 4 is written. For example, a buffer drop of 50 with an LDS
                ' travel of 40 becomes 40.
                If mPattern.LDSAdvancedBufferDrop > mPattern.LDSTravel Then mPattern.LDSAdvancedBufferDrop = mPattern.LDSTravel
                .SetText(4, 1, mPattern.AdvanceBufferDrop.ToString)
                ' A value of 2 or more is reset to 0. The same value then drives row 5, the
                ' mics-per-load text and SetMicsPerBoardUI.
                If mPattern.MicsPerLoadOnOff > 1 Then mPattern.MicsPerLoadOnOff = 0
                .SetText(5, 1, mPattern.MicsPerLoadOnOff.ToString)
                SetMicsPerLoadText(mPattern.MicsPerLoadOnOff)
                ' some people have set the value to 0, which is invalid.
                ' Outside 1 to 40 it is set to 1.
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
                ' A tank selection of 10 means both tanks. For models outside the graph's per-load
                ' list, this doubles every load's mics in PopulateCompositeGraph.
                IsBothTanks = (mPattern.TankSelection = 10)
                ' The conditioner names for tanks A and B are written as they come from the file.
                .SetText(11, 1, mPattern.TankACondioner)
                .SetText(12, 1, mPattern.TankBCondioner)
            End With
            SetMicsPerBoardUI(mPattern.MicsPerLoadOnOff)
            SetGrid(fpForward, mPattern.Forwards)
            SetGrid(FpReverse, mPattern.Reverses)
            ' Index 0 is the forward load editor and 1 is the reverse one, matching fpForward and
            ' FpReverse above.
            SetLoadScreenCombos(0)  ' Forward
            SetLoadScreenCombos(1)  ' reverse 
            ' Both load editors are put back into add mode with Cancel disabled, dropping any edit
            ' in progress from the previous pattern.
            cmdFAdd.Text = "ADD"
            EnableLoadScreenCombos(0)
            cmdFCancel.Enabled = False
            cmdRAdd.Text = "ADD"
            EnableLoadScreenCombos(1)
            cmdRCancel.Enabled = False
            ' Both flags are cleared only after every grid and combo has been filled, so the
            ' freshly opened pattern starts out as unchanged.
            mIsLoading = False
            mChanged = False
            ' These run last because they read the fully loaded mPattern and IsBothTanks.
            Ratios()
            DoPaint()
            PopulateCompositeGraph()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Adds up, per board position 0 to 39, the mics that every forward load and every reverse load
    ''' lay down. It then loads the two totals into chart series 0 and 1 over a shared X axis. Each
    ''' load adds value times Loads to every board from its Start to its Stop. The per-load value is
    ''' either the load's own MicsPerLoad or the pattern-wide FVPB, doubled when both tanks are
    ''' used.
    ''' </summary>
    Sub PopulateCompositeGraph()
        ' Forty slots, indexed directly by board number. A Start or Stop outside 0 to 39 would
        ' throw here, before the Try below.
        Dim ForwardMicsPerBoard(39) As Single
        Dim ReverseMicsPerBoard(39) As Single
        Dim TravelCount(39) As Single
        Dim LoadSeriesX(39) As String
        Dim Zero As Integer
        Dim value As Integer
        Dim Minus As Integer
        Dim tmp As Integer
        ' TravelCount(0) stays 0, so slot 0 is plotted at X = 0 and gets no axis label below.
        For tmp = 1 To 39
            TravelCount(tmp) = tmp
        Next
        ' For these F models, both-tank doubling is decided per load by its TankText. All other
        ' models use the pattern-wide IsBothTanks set in OpenPattern.
        Select Case mModel
            Case MachineFunctions.MachineAndModel.FLEXF16, _
            MachineFunctions.MachineAndModel.FLEXF16A, MachineFunctions.MachineAndModel.FLEXF17, _
            MachineFunctions.MachineAndModel.FLEXF20, MachineFunctions.MachineAndModel.FLEXF21, MachineFunctions.MachineAndModel.FLEXF21A, _
            MachineFunctions.MachineAndModel.FLEXF22, MachineFunctions.MachineAndModel.FLEXF22A, MachineFunctions.MachineAndModel.FLEXF22B, _
            MachineFunctions.MachineAndModel.FLEXF23, MachineFunctions.MachineAndModel.FLEXF23A, _
            MachineFunctions.MachineAndModel.FLEXF24, MachineFunctions.MachineAndModel.FLEXF25, _
            MachineFunctions.MachineAndModel.FLEXF26, MachineFunctions.MachineAndModel.FLEXF26A, MachineFunctions.MachineAndModel.FLEXF26B, _
            MachineFunctions.MachineAndModel.FLEXF26C, MachineFunctions.MachineAndModel.FLEXF26D, _
            MachineFunctions.MachineAndModel.FLEXF27, MachineFunctions.MachineAndModel.FLEXF27A, _
            MachineFunctions.MachineAndModel.FLEXF40, MachineFunctions.MachineAndModel.FLEXF41, MachineFunctions.MachineAndModel.FLEXF41A, _
            MachineFunctions.MachineAndModel.FLEXF42, MachineFunctions.MachineAndModel.FLEXF43, MachineFunctions.MachineAndModel.FLEXF43A, _
            MachineFunctions.MachineAndModel.FLEXF44, MachineFunctions.MachineAndModel.FLEXF44A, _
            MachineFunctions.MachineAndModel.FLEXF45, MachineFunctions.MachineAndModel.FLEXF45A, _
            MachineFunctions.MachineAndModel.WalkerF16, MachineFunctions.MachineAndModel.WalkerF16A, MachineFunctions.MachineAndModel.WalkerF17, _
            MachineFunctions.MachineAndModel.WalkerF20, MachineFunctions.MachineAndModel.WalkerF21, MachineFunctions.MachineAndModel.WalkerF21A, _
            MachineFunctions.MachineAndModel.WalkerF22, MachineFunctions.MachineAndModel.WalkerF22A, MachineFunctions.MachineAndModel.WalkerF22B, _
            MachineFunctions.MachineAndModel.WalkerF23, MachineFunctions.MachineAndModel.WalkerF23A, _
            MachineFunctions.MachineAndModel.WalkerF24, MachineFunctions.MachineAndModel.WalkerF25, _
            MachineFunctions.MachineAndModel.WalkerF26, MachineFunctions.MachineAndModel.WalkerF26A, MachineFunctions.MachineAndModel.WalkerF26B, _
            MachineFunctions.MachineAndModel.WalkerF26C, MachineFunctions.MachineAndModel.WalkerF26D, _
            MachineFunctions.MachineAndModel.WalkerF27, MachineFunctions.MachineAndModel.WalkerF27A, _
            MachineFunctions.MachineAndModel.WalkerF40, MachineFunctions.MachineAndModel.WalkerF41, MachineFunctions.MachineAndModel.WalkerF41A, _
            MachineFunctions.MachineAndModel.WalkerF42, MachineFunctions.MachineAndModel.WalkerF43, MachineFunctions.MachineAndModel.WalkerF43A, _
            MachineFunctions.MachineAndModel.WalkerF44, MachineFunctions.MachineAndModel.WalkerF44A, _
            MachineFunctions.MachineAndModel.WalkerF45, MachineFunctions.MachineAndModel.WalkerF45A

                ' When MicsPerLoadOnOff is 1, each load uses its own MicsPerLoad. Otherwise every
                ' load uses the pattern's FVPB.
                If mPattern.MicsPerLoadOnOff = 1 Then
                    For Each Fwrd As LoadScreenMicsPerLoad In mPattern.Forwards
                        ' A load with zero repeats contributes nothing, so it is skipped.
                        If Fwrd.Loads = 0 Then
                            Continue For
                        End If
                        ' A load drawing from tanks A and B counts its mics twice.
                        If Fwrd.TankText = "A+B" Then
                            value = Fwrd.MicsPerLoad * 2
                        Else
                            value = Fwrd.MicsPerLoad
                        End If
                        Console.WriteLine("Fmicsperload " & value)
                        ' Start and Stop are inclusive. For example, MicsPerLoad 5, TankText
                        ' "A+B", Loads 3, Start 2 and Stop 4 add 5 × 2 × 3 = 30 to boards 2, 3 and
                        ' 4.
                        For tmp = Fwrd.Start To Fwrd.Stop
                            ForwardMicsPerBoard(tmp) += value * Fwrd.Loads
                        Next
                    Next
                    ' Reverse loads follow the same rules but fill a separate array, so forward
                    ' and reverse stay apart on the chart.
                    For Each Rvse As LoadScreenMicsPerLoad In mPattern.Reverses
                        If Rvse.Loads = 0 Then
                            Continue For
                        End If

                        If Rvse.TankText = "A+B" Then
                            value = Rvse.MicsPerLoad * 2
                        Else
                            value = Rvse.MicsPerLoad

                        End If
                        Console.WriteLine("Rmicsperload " & value)
                        For tmp = Rvse.Start To Rvse.Stop
                            ReverseMicsPerBoard(tmp) += value * Rvse.Loads
                        Next
                    Next
                Else
                    ' Same summing, with the pattern's FVPB as the per-load amount. For example,
                    ' FVPB 4 with Loads 2 on a single-tank load adds 8 to each board in range.
                    For Each Fwrd As LoadScreenMicsPerLoad In mPattern.Forwards
                        If Fwrd.Loads = 0 Then
                            Continue For
                        End If
                        If Fwrd.TankText = "A+B" Then
                            value = mPattern.FVPB * 2
                        Else
                            value = mPattern.FVPB
                        End If
                        Console.WriteLine("Fmicsperload " & value)
                        For tmp = Fwrd.Start To Fwrd.Stop
                            ForwardMicsPerBoard(tmp) += value * Fwrd.Loads
                        Next
                    Next
                    For Each Rvse As LoadScreenMicsPerLoad In mPattern.Reverses
                        If Rvse.Loads = 0 Then
                            Continue For
                        End If
                        If Rvse.TankText = "A+B" Then
                            value = mPattern.FVPB * 2
                        Else
                            value = mPattern.FVPB
                        End If
                        Console.WriteLine("Rmicsperload " & value)
                        For tmp = Rvse.Start To Rvse.Stop
                            ReverseMicsPerBoard(tmp) += value * Rvse.Loads
                        Next
                    Next
                End If
            ' For all other models, the whole pattern's tank selection decides the doubling,
            ' whatever each load's TankText says.
            Case Else

                If mPattern.MicsPerLoadOnOff = 1 Then
                    For Each Fwrd As LoadScreenMicsPerLoad In mPattern.Forwards
                        If Fwrd.Loads = 0 Then
                            Continue For
                        End If
                        If IsBothTanks Then
                            value = Fwrd.MicsPerLoad * 2
                        Else
                            value = Fwrd.MicsPerLoad
                        End If
                        Console.WriteLine("Fmicsperload " & value)
                        For tmp = Fwrd.Start To Fwrd.Stop
                            ForwardMicsPerBoard(tmp) += value * Fwrd.Loads
                        Next
                    Next
                    For Each Rvse As LoadScreenMicsPerLoad In mPattern.Reverses
                        If Rvse.Loads = 0 Then
                            Continue For
                        End If

                        If IsBothTanks Then
                            value = Rvse.MicsPerLoad * 2
                        Else
                            value = Rvse.MicsPerLoad

                        End If
                        Console.WriteLine("Rmicsperload " & value)
                        For tmp = Rvse.Start To Rvse.Stop
                            ReverseMicsPerBoard(tmp) += value * Rvse.Loads
                        Next
                    Next
                Else
                    For Each Fwrd As LoadScreenMicsPerLoad In mPattern.Forwards
                        If Fwrd.Loads = 0 Then
                            Continue For
                        End If
                        If IsBothTanks Then
                            value = mPattern.FVPB * 2
                        Else
                            value = mPattern.FVPB
                        End If
                        Console.WriteLine("Fmicsperload " & value)
                        For tmp = Fwrd.Start To Fwrd.Stop
                            ForwardMicsPerBoard(tmp) += value * Fwrd.Loads
                        Next
                    Next
                    For Each Rvse As LoadScreenMicsPerLoad In mPattern.Reverses
                        If Rvse.Loads = 0 Then
                            Continue For
                        End If
                        If IsBothTanks Then
                            value = mPattern.FVPB * 2
                        Else
                            value = mPattern.FVPB
                        End If
                        Console.WriteLine("Rmicsperload " & value)
                        For tmp = Rvse.Start To Rvse.Stop
                            ReverseMicsPerBoard(tmp) += value * Rvse.Loads
                        Next
                    Next
                End If
        End Select
        ' Only the chart calls are inside this Try. An exception from the summing above goes to
        ' the caller instead.
        Try
            ' Clearing first and adding exactly two series means repeated calls replace the data
            ' rather than stack new series.
            Chart.ChartGroups(0).ChartData.SeriesList.Clear()
            Chart.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
            Chart.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).LineStyle.Color = Color.Red
            Chart.ChartGroups(0).ChartData.SeriesList.AddNewSeries()
            Chart.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(1).LineStyle.Color = Color.Lime

            ' Series 0 carries forward totals and series 1 carries reverse totals. Both use
            ' TravelCount as X, so one point sits at each board position.
            Chart.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).Y.CopyDataIn(ForwardMicsPerBoard)
            Chart.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).X.CopyDataIn(TravelCount)

            Chart.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(1).Y.CopyDataIn(ReverseMicsPerBoard)
            Chart.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(1).X.CopyDataIn(TravelCount)

            Chart.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(0).FillStyle.Color1 = Color.DarkTurquoise
            Chart.ChartGroups.ChartGroupsCollection(0).ChartData.SeriesList(1).FillStyle.Color1 = Color.Blue

            With Chart.ChartArea.AxisX
                ' Positions 1 to 20 are labelled with their own number, and 21 to 39 count back
                ' down as 40 minus the position. For example, 21 shows 19 and 39 shows 1, so the
                ' axis reads 1 up to 20 and back to 1.
                For Zero = 1 To 39
                    If Zero > 20 Then
                        Minus = 40 - (Zero)
                        .ValueLabels.Add(Zero, Minus.ToString)
                    Else
                        .ValueLabels.Add(Zero, Zero.ToString)
                    End If
                Next
                ' Switching to value labels makes the axis show these texts instead of plain
                ' numbers.
                .AnnoMethod = C1.Win.C1Chart.AnnotationMethodEnum.ValueLabels
            End With

        Catch ex As Exception
            ' Chart errors are shown to the user and then swallowed, so the refresh below still
            ' runs.
            MsgBox("Populate Composite Graph " & ex.Message.ToString)
        End Try
        ' Invoke runs the refresh on the thread that owns the control and waits until it finishes.
        Me.Invoke(Sub() Chart.Refresh())

    End Sub
    ''' <summary>
    ''' Sets all seven view-angle buttons to the given visibility. Passing True shows them, and
    ''' passing False hides them.
    ''' </summary>
    Private Sub HideButtons(ByVal Visible As Boolean)
        BtnLeft45.Visible = Visible
        BtnLeft90.Visible = Visible
        BtnRight45.Visible = Visible
        BtnRight90.Visible = Visible
        BtnFront0.Visible = Visible
        BtnFront45.Visible = Visible
        BtnOverhead.Visible = Visible
    End Sub
End Class
