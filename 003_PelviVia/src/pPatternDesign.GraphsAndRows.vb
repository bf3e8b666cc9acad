' Builds the values of the Lane3D chart from the forward and reverse load rows of mPattern, and
' handles the editors, buttons and context menus that change those rows. Rows are entered through
' the combo boxes and passed to Add, AddAt or Edit on mPattern.Forwards or mPattern.Reverses.
' SetGrid then redraws the matching spread sheet, and the totals, paint, composite graph and
' ratios are recalculated. The add button's caption ("ADD", "Insert Load" or "Edit") carries the
' current mode between the menu handlers and the click handler. Graph3DReverse adds onto whatever
' Graph3DForward left in the shared Units array, so its result depends on what Units already
' holds.
Option Strict Off
Option Explicit On

Imports PelviVia.common
Imports SwitchPortSettings
Imports C1.Win.C1Command
Imports FarPoint.Win.Spread
Imports DevExpress.XtraEditors

Partial Public Class pPatternDesign
    Inherits DevExpress.XtraEditors.XtraUserControl


#Region "Helper Functions"


    ''' <summary>
    ''' Fills Units and the chart grid with the forward pattern. Each loaded row writes a constant
    ''' level over its board range for its footage span. Afterwards every board is tapered from the
    ''' footage where it last held load down to a final value at the last row's EndFootage.
    ''' </summary>
    Private Sub Graph3DForward()


        ' Per board, this first accumulates the weighted length of footage with no load on that
        ' board, and is later reused to hold the per-footage slope. Boards 2 to 38 are used.
        Dim Slope(38) As Single
        Dim StartCoordinate As Integer
        Dim EndCoordinate As integer
        Dim LoadsPerBoard As Integer
        Dim Speed As Integer
        Dim EndFootage As Integer
        Dim LastEndFootage As Integer = 0
        ' Per board, the footage where its load last ended, which is where the taper later starts.
        ' Zero means the board has not been reached yet.
        Dim LastLoads(38) As Integer
        Dim LastStartCoordinate(38) As Integer
        ' Per board, the sum of Loads of every row that covered it. It sets the final value at the
        ' last footage.
        Dim LastMicsPerBoard(38) As Single
        ' The speed of the row that owns each footage, indexed by footage. The taper uses it to
        ' size each step.
        Dim SegSpeed(60) As Integer


        With Lane3D.ChartArea

            .AxisX.Title = "Boards"
            .AxisY.Title = "Distance (feet)"
            .AxisZ.Title = "Units"


        End With

        ' Rows must be in footage order, because each row starts at the footage after the previous
        ' row's EndFootage.
        For i2 As Integer = 0 To mPattern.Forwards.Count - 1

            StartCoordinate = mPattern.Forwards(i2).Start
            EndCoordinate = mPattern.Forwards(i2).Stop
            LoadsPerBoard = mPattern.Forwards(i2).Loads

            Speed = mPattern.Forwards(i2).Speed
            EndFootage = mPattern.Forwards(i2).EndFootage

            If LoadsPerBoard > 0 Then
                ' The span is inclusive at both ends. For example, LastEndFootage 0 and EndFootage
                ' 9 covers ten footages.
                For i3 As Integer = LastEndFootage To EndFootage

                    For i21 As Integer = StartCoordinate To EndCoordinate

                        ' The level depends only on Speed. A row at speed 14 gives 339 / 14 ≈ 24.2
                        ' on every board and footage it covers.
                        Units(i21, i3) = 339 / Speed
                        Console.WriteLine("Units " & Units(i21, i3))
                        Lane3D.ChartGroups.Group0.ChartData.SetGrid.SetValue(i21, i3, Units(i21, i3))

                        LastLoads(i21) = EndFootage
                        SegSpeed(i3) = Speed

                        ' Loads are added to a board only once per row, on the row's last footage,
                        ' so span length does not multiply them.
                        If i3 = EndFootage Then
                            LastMicsPerBoard(i21) += LoadsPerBoard
                        End If
                    Next

                    ' Boards outside the loaded range get no load from this row, so the row's span
                    ' adds to their taper weight. For example, 10 footages at speed 14 add 12 * 10
                    ' / 14 ≈ 8.57.
                    For x1 As Integer = 2 To 38
                        If i3 = EndFootage AndAlso (x1 < StartCoordinate Or x1 > EndCoordinate) Then
                            Slope(x1) += 12 * (EndFootage - LastEndFootage + 1) / Speed
                        End If
                    Next

                Next
                ' The next row begins one footage after this one ends, so spans never overlap.
                LastEndFootage = EndFootage + 1

            Else
                ' A row with no loads adds its span to every board's taper weight.
                For x1 As Integer = 2 To 38
                    Slope(x1) += 12 * (EndFootage - LastEndFootage + 1) / Speed
                    ' A board that no loaded row has reached yet starts its taper where this dry
                    ' span begins.
                    If LastLoads(x1) = 0 Then LastLoads(x1) = LastEndFootage
                Next
                For i3 As Integer = LastEndFootage To EndFootage
                    SegSpeed(i3) = Speed
                Next
                LastEndFootage = EndFootage + 1
            End If
        Next
        ' After the loop, EndFootage still holds the last row's value. It is the footage where
        ' every board's taper ends.
        For x1 As Integer = 2 To 38
            Units(x1, EndFootage) = (LastMicsPerBoard(x1) * 1.5)    '1.5 multiplied by Mpb equals 1 after label
            Lane3D.ChartGroups.Group0.ChartData.SetGrid.SetValue(x1, EndFootage, Units(x1, EndFootage))
            ' Turns the accumulated weight into a per-unit slope. From 10 at the start to 4 at the
            ' end with weight 20, the slope is (10 - 4) / -20 = -0.3.
            Slope(x1) = (Units(x1, LastLoads(x1)) - Units(x1, EndFootage)) / -Slope(x1)
            ' Each footage between the two ends adds the slope times 12 / its speed. This is the
            ' same weighting that built the denominator, so slower segments take larger steps. At
            ' speed 12 the step in the example above is -0.3.
            For i7 As Integer = LastLoads(x1) + 1 To EndFootage - 1
                Units(x1, i7) = Units(x1, i7 - 1) + (Slope(x1) / (SegSpeed(i7) / 12))
                Lane3D.ChartGroups.Group0.ChartData.SetGrid.SetValue(x1, i7, Units(x1, i7))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Adds the reverse pattern onto Units, walking footage downward from LastEndFootage to each
    ''' row's EndFootage. The loop variable i6 is a Single and is converted implicitly to an array
    ''' index under Option Strict Off.
    ''' </summary>
    Private Sub Graph3DReverse()


        Dim StartCoordinate As Integer
        Dim EndCoordinate As Integer
        Dim LoadsPerBoard As Integer
        Dim Speed As Integer
        Dim EndFootage As Integer
        Dim LastEndFootage As Integer

        For i8 As Integer = 0 To mPattern.Reverses.Count - 1

            LoadsPerBoard = mPattern.Reverses(i8).Loads
            Speed = mPattern.Reverses(i8).Speed
            EndFootage = mPattern.Reverses(i8).EndFootage

            ' Start and Stop change only for loaded rows that end short of Travel. Otherwise the
            ' board range of an earlier row stays in use, and it is zero before any row has set
            ' it.
            If (LoadsPerBoard > 0) AndAlso (EndFootage < mPattern.Travel) Then
                StartCoordinate = mPattern.Reverses(i8).Start
                EndCoordinate = mPattern.Reverses(i8).Stop
            End If

            If LoadsPerBoard = 0 AndAlso EndFootage > 0 Then
                LastEndFootage = mPattern.Travel
            End If

            If LoadsPerBoard > 0 Then
                ' Step -1 walks toward lower footages. When LastEndFootage is below EndFootage,
                ' the loop body does not run.
                For i6 As Single = LastEndFootage To EndFootage Step -1
                    For i9 As Integer = StartCoordinate To EndCoordinate
                        Units(i9, i6) += CSng(339 / Speed)
                        Lane3D.ChartGroups.Group0.ChartData.SetGrid.SetValue(i9, i6, Units(i9, i6))
                    Next
                Next
                ' The next reverse row continues one footage below where this one stopped.
                LastEndFootage = EndFootage - 1

            ElseIf EndFootage = 0 Then
                ' A dry row that ends at footage 0 still adds load down to zero, using the board
                ' range of the last loaded row and this row's speed.
                For i6 As Single = LastEndFootage To EndFootage Step -1

                    For i9 As Integer = StartCoordinate To EndCoordinate
                        Units(i9, i6) += CSng(339 / Speed)
                        Lane3D.ChartGroups.Group0.ChartData.SetGrid.SetValue(i9, i6, Units(i9, i6))
                    Next
                Next
            Else
                ' A dry row that ends above zero adds nothing; it only moves the starting point of
                ' the next row.
                LastEndFootage = EndFootage - 1
            End If

        Next


    End Sub

    ''' <summary>
    ''' Replaces the chart grid with a per-board level that falls linearly along the lane. The level
    ''' comes from the combined forward and reverse loads, and the method also labels the board
    ''' axis.
    ''' </summary>
    Private Sub Populate3DGraph()
        Dim Forwards(39) As Double
        Dim Reverses(39) As Double

        Dim Trancision(39) As String

        Dim MicsPerBoard As Single
        Dim ValveID As Integer
        'Populates logical defaults for GridData
        Dim l3i As Integer = 0
        Dim l3j As Integer

        Lane3D.Header.Text = lblPatternName.Text
        ' Clears a 40 by 60 grid first, so cells beyond Travel or board 39 keep no values from an
        ' earlier pattern.
        Do Until l3i > 39
            l3j = 0
            Do Until l3j > 59
                Lane3D.ChartGroups.Group0.ChartData.SetGrid(l3i, l3j) = 0
                l3j += 1
            Loop
            l3i += 1
        Loop

        ' Each forward row adds FVPB times Loads to every board from Start to Stop. Rows with no
        ' loads are skipped.
        For Each FR As Jalmeria.LoadScreenMicsPerLoad In mPattern.Forwards
            If FR.Loads = 0 Then Continue For
            For nodeVal As Integer = FR.Start To FR.Stop
                Forwards(nodeVal) += (mPattern.FVPB * FR.Loads)
            Next
        Next
        For Each RV As Jalmeria.LoadScreenMicsPerLoad In mPattern.Reverses
            If RV.Loads = 0 Then Continue For
            For nodeVal As Integer = RV.Start To RV.Stop
                Reverses(nodeVal) += (mPattern.FVPB * RV.Loads)
            Next
        Next

        ' Combined total per board from both directions; it is the starting height of the decline.
        Dim TotalOfFR(39) As Double

        For i6 As Integer = 0 To 39
            TotalOfFR(i6) = Forwards(i6) + Reverses(i6)
        Next

        MicsPerBoard = mPattern.Travel
        ValveID = 18
        For i7 As Integer = 0 To 39
            For i8 As Integer = 0 To mPattern.Travel - 1
                ' The level falls from Total * (1 - 1/Travel) to zero at footage Travel - 1,
                ' divided by 339 / 18. With a total of 30 and Travel 60, footage 29 gives (30 -
                ' 15) / 18.83 ≈ 0.80. With Travel 0 the inner loop does not run.
                Lane3D.ChartGroups.Group0.ChartData.SetGrid(i7, i8) = (((TotalOfFR(i7) - ((i8 + 1) / MicsPerBoard) * TotalOfFR(i7)) / CSng(339 / ValveID)))
                Console.WriteLine("Oil Per Board " & (TotalOfFR(i7) - ((i8 + 1) / MicsPerBoard) * TotalOfFR(i7)) / CSng(339 / ValveID))

            Next
        Next


        With Lane3D.ChartArea.Axes("X")
            .AnnoMethod = C1.Win.C1Chart3D.AnnotationMethodEnum.ValueLabels
            With .ValueLabels
                ' Labels count up 5, 10, 15, 20, then positions 20 to 40 are labelled 40 minus the
                ' position (20, 15, 10, 5, 0). The axis therefore reads symmetrically about
                ' position 20, which gets two labels.
                For i50 As Integer = 5 To 20 Step 5
                    .Add(i50, i50)
                Next
                For i53 As Integer = 20 To 40 Step 5
                    .Add(i53, (40 - i53))
                Next

            End With
        End With

    End Sub

    ''' <summary>
    ''' Any value other than 1 is treated as off. Each change goes through Invoke, so it runs on the
    ''' control's thread even when called from another thread.
    ''' </summary>
    Private Sub SetMicsPerBoardUI(IsOn As Integer)

        If IsOn = 1 Then
            ' On, the MicsPerLoad column and its combos and labels are shown, and the first row of
            ' the settings grid is hidden. Off does the reverse.
            Invoke(Sub() fpForward.Sheets(0).Columns(3).Visible = True)
            Invoke(Sub() FpReverse.Sheets(0).Columns(3).Visible = True)
            Invoke(Sub() grdSettings.ActiveSheet.Rows(0).Visible = False)
            Invoke(Sub() drpFMicsPerLoad.Visible = True)
            Invoke(Sub() drpRMicsPerLoad.Visible = True)
            Invoke(Sub() lblFMicsPerLoad.Visible = True)
            Invoke(Sub() lblRMicsPerLoad.Visible = True)
        Else
            Invoke(Sub() fpForward.Sheets(0).Columns(3).Visible = False)
            Invoke(Sub() FpReverse.Sheets(0).Columns(3).Visible = False)
            Invoke(Sub() grdSettings.ActiveSheet.Rows(0).Visible = True)
            Invoke(Sub() drpFMicsPerLoad.Visible = False)
            Invoke(Sub() drpRMicsPerLoad.Visible = False)
            Invoke(Sub() lblFMicsPerLoad.Visible = False)
            Invoke(Sub() lblRMicsPerLoad.Visible = False)
        End If

    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs)

        ' Changes made while a pattern is loading are not treated as user edits. Otherwise the
        ' name is copied in and the pattern is flagged as changed.
        If mIsLoading Then Exit Sub
        mPattern.Pattern = lblPatternName.Text
        mChanged = True

    End Sub

    Private Sub drpLoads_SelectedIndexChanged(sender As Object, e As EventArgs) Handles drpFLoads.SelectedIndexChanged, drpRLoads.SelectedIndexChanged

        ' The fourth character of the control name ("drpF…" or "drpR…") selects the forward or
        ' reverse side.
        If CType(sender, ComboBox).Name.Substring(3, 1) = "F" Then

            ' A non-zero Loads choice locks the end combo on its first entry. Only the first Loads
            ' entry lets the user pick an end footage, and it defaults to the full Travel.
            If drpFLoads.SelectedIndex <> 0 Then
                drpFEnd.SelectedIndex = 0
                drpFEnd.Enabled = False
            Else
                drpFEnd.Text = mPattern.Travel.ToString
                drpFEnd.Enabled = True
            End If

        Else
            ' The reverse end combo is reset to its first entry whenever Loads changes, and it
            ' stays enabled.
            drpREnd.SelectedIndex = 0
        End If

    End Sub

    Private Sub txtNotes_TextChanged(sender As Object, e As EventArgs) Handles txtNotes.TextChanged

        If mIsLoading Then Exit Sub

        'Clean the string before submitting to notes
        Dim i As Char
        Dim strNots As String = ""

        ' Carriage returns and line feeds are dropped, so "a" CR LF "b" is stored as "ab".
        For Each i In txtNotes.Text
            If Asc(i) <> 10 And Asc(i) <> 13 Then strNots = strNots + i.ToString
        Next

        mPattern.Notes = strNots
        mChanged = True

    End Sub

    Private Sub cmdFAdd_Click(sender As Object, e As EventArgs) Handles cmdFAdd.Click, cmdRAdd.Click

        Dim lbl As LabelControl
        Dim strMsg As String
        Dim IsEdit As Integer = 0

        ' The sender is taken as a DevExpress label, and it is cast to Control only to read its
        ' name.
        lbl = sender

        If CType(lbl, Control).Name.Substring(3, 1) = "F" Then

            If lbl.Text.Substring(0, 1) = "A" Then

                ' The sheet holds at most 15 rows. At that count the click does nothing and
                ' nothing is recalculated.
                If fpForward.Sheets(0).Rows.Count = 15 Then Exit Sub
                ' Combo indexes map to boards: start index 0 is board 2 and stop index 0 is board
                ' 38. This matches the 2 to 38 range the graphs walk.
                strMsg = mPattern.Forwards.Add((drpFStart.SelectedIndex + 2), 38 - drpFStop.SelectedIndex, CInt(drpFLoads.Text), CInt(drpFSpeed.Text), CInt(drpFEnd.Text), CInt(drpFMicsPerLoad.Text), CInt(btnFBufferSpeed.Text), CInt(btnFTank.Tag), GetTankText(btnFTank.Tag))

            ElseIf lbl.Text.Substring(0, 1) = "I" Then

                ' The new row goes directly below the selected row.
                strMsg = mPattern.Forwards.AddAt(fpForward.ActiveSheet.GetSelection(0).Row + 1, (drpFStart.SelectedIndex + 2), 38 - drpFStop.SelectedIndex, CInt(drpFLoads.Text), CInt(drpFSpeed.Text), CInt(drpFEnd.Text), CInt(drpFMicsPerLoad.Text), CInt(btnFBufferSpeed.Text), CInt(btnFTank.Tag), GetTankText(btnFTank.Tag))
                If Not IsNothing(strMsg) Then
                    ' The message is checked without regard to case. When it says the row will not
                    ' be added, the row at the selected index is removed.
                    If strMsg.ToUpper.IndexOf("ROW WILL NOT BE ADDED") <> -1 Then
                        mPattern.Forwards.Remove(fpForward.ActiveSheet.GetSelection(0).Row)
                    End If
                End If

            Else

                strMsg = mPattern.Forwards.Edit((fpForward.ActiveSheet.GetSelection(0).Row), (drpFStart.SelectedIndex + 2), 38 - drpFStop.SelectedIndex, CInt(drpFLoads.Text), CInt(drpFSpeed.Text), CInt(drpFEnd.Text), CInt(drpFMicsPerLoad.Text), CInt(btnFBufferSpeed.Text), CInt(btnFTank.Tag), GetTankText(btnFTank.Tag))
                fpForward.Sheets(0).ClearSelection()

            End If

            ' A message is shown for 5 and the sheet is not redrawn. A Nothing message compares
            ' equal to "" in Visual Basic, so it counts as success.
            If strMsg <> "" Then
                doBalloon(strMsg, 5)
            Else

                SetGrid(fpForward, mPattern.Forwards)

                If lbl.Text.Substring(0, 1) = "A" Then

                    ' Only after an add whose last forward row reaches the full Travel, and only
                    ' while reverse has at most one row, is the user asked about reverse settings.
                    If (mPattern.Reverses.Count = 0 Or mPattern.Reverses.Count = 1) And mPattern.Travel = mPattern.Forwards.Item(mPattern.Forwards.Count - 1).EndFootage Then

                        msg = "Will this pattern require reverse settings?"
                        Dim DoReverse As System.Windows.Forms.DialogResult
                        DoReverse = DoQuestionBalloon(msg, "OK")
                        If DoReverse = System.Windows.Forms.DialogResult.No Then
                            ' Answering No adds one reverse row over boards 2 to 38 with zero
                            ' loads and fixed defaults.
                            mPattern.Reverses.Add(2, 38, 0, 14, 0, 40, 4, 0, "A")
                            SetGrid(FpReverse, mPattern.Reverses)
                        End If
                    End If

                Else
                    ' After an insert or edit, the editors return to add mode.
                    SetLoadScreenCombos(0)
                    cmdFAdd.Text = "ADD"
                    cmdFCancel.Enabled = False
                End If

            End If

        Else

            If lbl.Text.Substring(0, 1) = "A" Then

                If FpReverse.Sheets(0).Rows.Count = 15 Then Exit Sub
                strMsg = mPattern.Reverses.Add((drpRStart.SelectedIndex + 2), 38 - drpRStop.SelectedIndex, CInt(drpRLoads.Text), CInt(drpRSpeed.Text), CInt(drpREnd.Text), CInt(drpRMicsPerLoad.Text), CInt(btnRBufferSpeed.Text), CInt(btnRTank.Tag), GetTankText(btnRTank.Tag))

            ElseIf lbl.Text.Substring(0, 1) = "I" Then

                strMsg = mPattern.Reverses.AddAt(FpReverse.ActiveSheet.GetSelection(0).Row + 1, (drpRStart.SelectedIndex + 2), 38 - drpRStop.SelectedIndex, CInt(drpRLoads.Text), CInt(drpRSpeed.Text), CInt(drpREnd.Text), CInt(drpRMicsPerLoad.Text), CInt(btnRBufferSpeed.Text), CInt(btnRTank.Tag), GetTankText(btnRTank.Tag))
                If Not IsNothing(strMsg) Then
                    If strMsg.ToUpper.IndexOf("ROW WILL NOT BE ADDED") <> -1 Then
                        mPattern.Reverses.Remove(FpReverse.ActiveSheet.GetSelection(0).Row)
                    End If
                End If

            Else
                ' Holds the edited row index. It stays 0 for adds and inserts, so the check below
                ' also passes for those and for edits of row 0.
                IsEdit = FpReverse.ActiveSheet.GetSelection(0).Row
                strMsg = mPattern.Reverses.Edit((FpReverse.ActiveSheet.GetSelection(0).Row), (drpRStart.SelectedIndex + 2), 38 - drpRStop.SelectedIndex, CInt(drpRLoads.Text), CInt(drpRSpeed.Text), CInt(drpREnd.Text), CInt(drpRMicsPerLoad.Text), CInt(btnRBufferSpeed.Text), CInt(btnRTank.Tag), GetTankText(btnRTank.Tag))
                FpReverse.Sheets(0).ClearSelection()
            End If

            If strMsg <> "" Then
                doBalloon(strMsg, 5)
            Else

                ' Row 0 of the reverse list sets the reverse travel: its end footage goes into the
                ' settings grid cell and into RTravel.
                If IsEdit = 0 Then
                    grdSettings.ActiveSheet.SetText(2, 1, drpREnd.Text)
                    mPattern.RTravel = CInt(drpREnd.Text)
                End If

                SetGrid(FpReverse, mPattern.Reverses)

                If lbl.Text.Substring(0, 1) = "A" Then
                Else
                    SetLoadScreenCombos(1)
                    cmdRAdd.Text = "ADD"
                    cmdRCancel.Enabled = False
                End If

            End If
        End If

        ' Runs even when a message was shown, so totals reflect whatever the collection now holds.
        CalculateOilTotals(mPattern.MicsPerLoadOnOff)

        DoPaint()

        PopulateCompositeGraph()

        Ratios()

    End Sub

    ''' <summary>
    ''' Leaves insert or edit mode on either side without changing any row.
    ''' </summary>
    Private Sub cmdFCancel_Click(sender As Object, e As EventArgs) Handles cmdFCancel.Click, cmdRCancel.Click
        Dim lbl As LabelControl = sender
        If CType(lbl, Control).Name.Substring(3, 1) = "F" Then
            SetLoadScreenCombos(0)
            cmdFAdd.Text = "ADD"
            cmdFCancel.Enabled = False
            fpForward.Sheets(0).ClearSelection()
        Else
            SetLoadScreenCombos(1)
            cmdRAdd.Text = "ADD"
            cmdRCancel.Enabled = False
            FpReverse.Sheets(0).ClearSelection()
        End If

    End Sub

#End Region

#Region "Menu Click Events"

    ''' <summary>
    ''' Any exception, including one from reading a selection that is not there, is swallowed by the
    ''' empty Catch, so the click then does nothing.
    ''' </summary>
    Private Sub InsertRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertRowToolStripMenuItem.Click

        Try
            ' A negative row means no usable selection.
            If fpForward.ActiveSheet.GetSelection(0).Row < 0 Then
                doBalloon("Invalid row selection", 3)
                Exit Sub
            End If
            SetLoadScreenCombos(0)
            ' This caption is what makes the add button's click handler insert rather than add.
            cmdFAdd.Text = "Insert Load"
            cmdFCancel.Enabled = True
        Catch ex As Exception
        End Try

    End Sub

    Private Sub InsertRowToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles InsertRowToolStripMenuItem1.Click

        Try
            ' Unlike the forward handler, an invalid reverse selection returns without a message.
            ' The combos are reset here directly rather than through SetLoadScreenCombos.
            If FpReverse.ActiveSheet.GetSelection(0).Row < 0 Then Exit Sub
            drpRStart.SelectedIndex = 0
            drpRStop.SelectedIndex = 0
            drpRLoads.SelectedIndex = 1
            drpRSpeed.SelectedIndex = 0
            cmdRAdd.Text = "Insert Load"
            cmdRCancel.Enabled = True
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click

        Try
            If fpForward.ActiveSheet.GetSelection(0).Row < 0 Then
                doBalloon("Invalid row selection", 3)
                Exit Sub
            End If
            ' After removal, the sheet, paint, composite graph and ratios are refreshed.
            mPattern.Forwards.Remove(fpForward.ActiveSheet.GetSelection(0).Row)
            SetGrid(fpForward, mPattern.Forwards)
            DoPaint()
            PopulateCompositeGraph()
            Ratios()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DeleteRowToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DeleteRowToolStripMenuItem1.Click

        Try
            If FpReverse.ActiveSheet.GetSelection(0).Row < 0 Then
                doBalloon("Invalid row selection", 3)
                Exit Sub
            End If
            mPattern.Reverses.Remove(FpReverse.ActiveSheet.GetSelection(0).Row)
            SetGrid(FpReverse, mPattern.Reverses)
            DoPaint()
            PopulateCompositeGraph()
            Ratios()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DeleteRowsToTheEndToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteRowsToTheEndToolStripMenuItem.Click

        Try
            If fpForward.ActiveSheet.GetSelection(0).Row < 0 Then
                doBalloon("Invalid row selection", 3)
                Exit Sub
            End If
            msg = "You are about to eliminate several forward load screens, are you sure?"
            Dim DoReverse As System.Windows.Forms.DialogResult
            DoReverse = DoQuestionBalloon(msg, "OK")
            If DoReverse = System.Windows.Forms.DialogResult.No Then Exit Sub
            SetLoadScreenCombos(0)
            cmdFAdd.Text = "ADD"
            cmdFCancel.Enabled = False
            ' Deletes from the last row back to the selected one, so lower indexes stay valid
            ' while removing. With 6 rows and row 2 selected, rows 5, 4, 3 and 2 go and rows 0 and
            ' 1 stay.
            For c As Integer = mPattern.Forwards.Count - 1 To fpForward.ActiveSheet.GetSelection(0).Row Step -1
                mPattern.Forwards.RemoveAt(c)
            Next
            SetGrid(fpForward, mPattern.Forwards)
            DoPaint()
            PopulateCompositeGraph()
            Ratios()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DeleteRowsToTheEndToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles DeleteRowsToTheEndToolStripMenuItem2.Click

        Try
            If FpReverse.ActiveSheet.GetSelection(0).Row < 0 Then
                doBalloon("Invalid row selection", 3)
                Exit Sub
            End If
            msg = "You are about to eliminate several reverse load screens, are you sure?"
            Dim DoReverse As System.Windows.Forms.DialogResult
            DoReverse = DoQuestionBalloon(msg, "OK")
            If DoReverse = System.Windows.Forms.DialogResult.No Then Exit Sub
            drpRStart.SelectedIndex = 0
            drpRStop.SelectedIndex = 0
            drpRLoads.SelectedIndex = 1
            drpRSpeed.SelectedIndex = 0
            cmdRAdd.Text = "ADD"
            cmdRCancel.Enabled = False
            ' Same descending removal as the forward side, from the last reverse row down to the
            ' selected one.
            For c As Integer = mPattern.Reverses.Count - 1 To FpReverse.ActiveSheet.GetSelection(0).Row Step -1
                mPattern.Reverses.RemoveAt(c)
            Next
            SetGrid(FpReverse, mPattern.Reverses)
            DoPaint()
            PopulateCompositeGraph()
            Ratios()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub EditRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditRowToolStripMenuItem.Click

        Dim index As Integer

        Try
            ' Copies the selected row into the editors and switches the add button to edit mode.
            ' The next click writes the editors back with Edit.
            index = fpForward.ActiveSheet.GetSelection(0).Row
            If index < 0 Then
                doBalloon("Invalid row selection", 3)
                Exit Sub
            End If
            cmdFCancel.Enabled = True
            cmdFAdd.Text = "Edit"
            drpFStart.Text = mPattern.Forwards.Item(index).StartText
            drpFStop.Text = mPattern.Forwards.Item(index).StopText
            drpFLoads.Text = mPattern.Forwards.Item(index).Loads.ToString
            drpFSpeed.Text = mPattern.Forwards.Item(index).Speed.ToString
            drpFMicsPerLoad.Text = mPattern.Forwards.Item(index).MicsPerLoad.ToString
            btnFBufferSpeed.Text = mPattern.Forwards.Item(index).BufferSpeed.ToString
            btnFTank.Tag = mPattern.Forwards.Item(index).Tank.ToString
            btnFTank.Text = GetTankText(CInt(btnFTank.Tag))
            ' End footage is loaded only for zero-load rows, the same case where the Loads handler
            ' leaves the end combo enabled.
            If drpFLoads.Text = "0" Then drpFEnd.Text = mPattern.Forwards.Item(index).EndFootage.ToString
        Catch ex As Exception
        End Try

    End Sub

    Private Sub EditRowToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EditRowToolStripMenuItem1.Click

        Dim index As Integer

        Try
            index = FpReverse.ActiveSheet.GetSelection(0).Row
            If FpReverse.ActiveSheet.GetSelection(0).Row < 0 Then
                doBalloon("Invalid row selection", 3)
                Exit Sub
            End If
            cmdRCancel.Enabled = True
            cmdRAdd.Text = "Edit"
            drpRStart.Text = mPattern.Reverses.Item(index).StartText
            drpRStop.Text = mPattern.Reverses.Item(index).StopText
            drpRLoads.Text = mPattern.Reverses.Item(index).Loads.ToString
            drpRSpeed.Text = mPattern.Reverses.Item(index).Speed.ToString
            drpRMicsPerLoad.Text = mPattern.Reverses.Item(index).MicsPerLoad.ToString
            btnRBufferSpeed.Text = mPattern.Reverses.Item(index).BufferSpeed.ToString
            btnRTank.Tag = mPattern.Reverses.Item(index).Tank.ToString
            btnRTank.Text = GetTankText(CInt(btnRTank.Tag))
            If drpRLoads.Text = "0" Then drpREnd.Text = mPattern.Reverses.Item(index).EndFootage.ToString
        Catch ex As Exception
        End Try

    End Sub

#End Region

End Class
