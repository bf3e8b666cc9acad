' Builds and drives the initial-settings grid of the pattern designer. SetInitialSettings fills
' grdSettings from an XML file and sets which rows, columns and buffer-speed controls are visible.
' A click is handled in three steps: CellClick stores the row in SettingsRowIndex, MouseUp copies
' it to grdRow and raises After_grdSettings_CellClick, and that event's handler calls
' ToggleIntialSettingsMinMaxValues, which opens a dialog for that row and writes the result to
' both mPattern and the grid. ProcessNewValueForIntialSettingsSystemsList instead copies a value
' already in the grid into mPattern. The remaining helpers turn stored codes into display text.
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing

Partial Public Class pPatternDesign
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Properties"

#End Region


    ''' <summary>
    ''' Fills grdSettings from the XML settings file and then applies visibility and colour rules
    ''' based on CleanerUpgrade, VariableBuff and mModel.
    ''' </summary>
    Private Sub SetInitialSettings()

        ' ReadXml puts the file's rows into Tables(0), and the loop below reads them by position.
        ' The file must therefore hold at least 13 rows, and rows 1 and 4 need a fourth column, or
        ' Rows(loadRow) and the column lookup throw.
        Dim mTempDataTable As New DataSet
        ' This is the last row index and the loop includes it, so rows 0 through 12 are loaded,
        ' which is 13 rows.
        Dim GridRowCount As Integer = 12


        mTempDataTable.ReadXml(Common.AppPath() & "InitialSettings\" & "WalkerPatternSettingsDMs.xml")

        For loadRow As Integer = 0 To GridRowCount
            ' Column 0 holds the setting's caption and column 1 its value. Later code parses
            ' column 1 with CInt, so each value in the file needs to be numeric text except in
            ' rows 11 and 12.
            grdSettings.ActiveSheet.SetText(loadRow, 0, CType(mTempDataTable.Tables(0).Rows(loadRow)(0), String))
            grdSettings.ActiveSheet.SetText(loadRow, 1, CType(mTempDataTable.Tables(0).Rows(loadRow)(1), String))

            ' Only rows 1 and 4 take column 3 text from the file; column 3 of every other row
            ' keeps whatever the grid already had.
            Select Case loadRow
                Case 1, 4
                    grdSettings.ActiveSheet.SetText(loadRow, 3, CType(mTempDataTable.Tables(0).Rows(loadRow)(3), String))
                ' The same visibility pattern is applied whenever the loop reaches any of rows 6
                ' to 9. With CleanerUpgrade, rows 7 and 8 are shown and rows 6 and 9 are hidden;
                ' without it, only row 6 is shown.
                Case 6, 7, 8, 9
                    If CleanerUpgrade Then
                        grdSettings.ActiveSheet.Rows(6).Visible = False
                        grdSettings.ActiveSheet.Rows(7).Visible = True
                        grdSettings.ActiveSheet.Rows(8).Visible = True
                        grdSettings.ActiveSheet.Rows(9).Visible = False
                    Else
                        grdSettings.ActiveSheet.Rows(6).Visible = True
                        grdSettings.ActiveSheet.Rows(7).Visible = False
                        grdSettings.ActiveSheet.Rows(8).Visible = False
                        grdSettings.ActiveSheet.Rows(9).Visible = False
                    End If
            End Select

            ' The result is the same on every pass because it depends only on VariableBuff.
            ' Control.Invoke runs each lambda on the thread that owns the control's handle, so the
            ' labels and buttons are changed on the UI thread.
            If VariableBuff Then
                fpForward.Sheets(0).Columns(5).Visible = True
                FpReverse.Sheets(0).Columns(5).Visible = True
                Invoke(New MethodInvoker(Sub() lblFBufferSpeed.Visible = True))
                Invoke(New MethodInvoker(Sub() lblRBufferSpeed.Visible = True))
                Invoke(New MethodInvoker(Sub() btnFBufferSpeed.Visible = True))
                Invoke(New MethodInvoker(Sub() btnRBufferSpeed.Visible = True))
            Else
                fpForward.Sheets(0).Columns(5).Visible = False
                FpReverse.Sheets(0).Columns(5).Visible = False
                Invoke(New MethodInvoker(Sub() lblFBufferSpeed.Visible = False))
                Invoke(New MethodInvoker(Sub() lblRBufferSpeed.Visible = False))
                Invoke(New MethodInvoker(Sub() btnFBufferSpeed.Visible = False))
                Invoke(New MethodInvoker(Sub() btnRBufferSpeed.Visible = False))
            End If

        Next

        ' Column 2 and row 2 are hidden whatever the model or flags.
        grdSettings.ActiveSheet.Columns(2).Visible = False
        'Code to manage Operator access and admin access to the Initial settings screen
        grdSettings.ActiveSheet.Rows(2).Visible = False
        ' Rows 3, 5, 6, 7, 8 and 10 start with their values in dim gray.
        ' ToggleIntialSettingsMinMaxValues resets the same set before it turns the clicked row
        ' black.
        For rowIndex = 3 To 12
            Select Case rowIndex
                Case 3, 5, 6, 7, 8, 10
                    grdSettings.ActiveSheet.Cells(rowIndex, 1).ForeColor = Color.DimGray
            End Select
        Next

        ' The first Case has no statements, so the models listed in it change nothing here. Models
        ' in the second group hide row 3, the operation mode row. Any model not listed also leaves
        ' the grid unchanged.
        Select Case mModel
            Case MachineFunctions.MachineAndModel.WalkerF24, MachineFunctions.MachineAndModel.WalkerF25,
                MachineFunctions.MachineAndModel.WalkerF26, MachineFunctions.MachineAndModel.WalkerF26A,
                MachineFunctions.MachineAndModel.WalkerF26B, MachineFunctions.MachineAndModel.WalkerF26C,
                MachineFunctions.MachineAndModel.WalkerF27, MachineFunctions.MachineAndModel.WalkerF26D,
                MachineFunctions.MachineAndModel.FLEXF24, MachineFunctions.MachineAndModel.FLEXF25,
                MachineFunctions.MachineAndModel.FLEXF26, MachineFunctions.MachineAndModel.FLEXF26A,
                MachineFunctions.MachineAndModel.FLEXF26B, MachineFunctions.MachineAndModel.FLEXF26C,
                MachineFunctions.MachineAndModel.FLEXF27, MachineFunctions.MachineAndModel.FLEXF26D
            Case MachineFunctions.MachineAndModel.WalkerF40, MachineFunctions.MachineAndModel.WalkerF41, MachineFunctions.MachineAndModel.WalkerF41A,
                MachineFunctions.MachineAndModel.WalkerF42, MachineFunctions.MachineAndModel.WalkerF43, MachineFunctions.MachineAndModel.WalkerF43A,
                MachineFunctions.MachineAndModel.WalkerF44, MachineFunctions.MachineAndModel.WalkerF44A,
                MachineFunctions.MachineAndModel.WalkerF27A, MachineFunctions.MachineAndModel.WalkerF45,
                MachineFunctions.MachineAndModel.WalkerF45A, MachineFunctions.MachineAndModel.FLEXF40, MachineFunctions.MachineAndModel.FLEXF41,
                MachineFunctions.MachineAndModel.FLEXF41A, MachineFunctions.MachineAndModel.FLEXF42, MachineFunctions.MachineAndModel.FLEXF43,
                MachineFunctions.MachineAndModel.FLEXF43A, MachineFunctions.MachineAndModel.FLEXF44, MachineFunctions.MachineAndModel.FLEXF44A,
                MachineFunctions.MachineAndModel.FLEXF27A, MachineFunctions.MachineAndModel.FLEXF45, MachineFunctions.MachineAndModel.FLEXF45A
                grdSettings.ActiveSheet.Rows(3).Visible = False

        End Select
    End Sub

    ''' <summary>
    ''' Selects the specified row in the specified Fpspread
    ''' </summary>
    ''' <param name="rIndex"></param>
    ''' <param name="grd"></param>
    ''' <remarks></remarks>
    Private Sub SelectRow(rIndex As Integer, grd As FarPoint.Win.Spread.FpSpread)
        ' Selects one whole row: it starts at column 0, spans one row and covers as many columns
        ' as sheet 0 has.
        grd.ActiveSheet.Models.Selection.SetSelection(rIndex, 0, 1, grd.Sheets(0).Columns.Count)
    End Sub

#Region "FlightPattern Initial Settings Grid Code"

    ''' <summary>
    ''' Runs after MouseUp raises the event and opens the editor for the row saved in grdRow.
    ''' </summary>
    Private Sub pPatternDesign_After_grdSettings_CellClick() Handles Me.After_grdSettings_CellClick
        ToggleIntialSettingsMinMaxValues(grdRow)

    End Sub

    ''' <summary>
    ''' Uses the row saved by grdSettings_CellClick; if no cell click has set it, the previous row
    ''' index is reused. DoEvents lets pending messages be handled before the editor dialog is
    ''' opened.
    ''' </summary>
    Private Sub grdSettings_MouseUp(sender As Object, e As MouseEventArgs) Handles grdSettings.MouseUp
        grdRow = SettingsRowIndex
        Application.DoEvents()
        RaiseEvent After_grdSettings_CellClick()
    End Sub

    Private Sub grdSettings_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles grdSettings.CellClick
        SettingsRowIndex = e.Row
    End Sub

    ''' <summary>
    ''' When the user clicks on the intial settings screen grid a cell in the grid this 
    ''' toggles the grid cell value to be either gray or black depending on if its to be editable or not.
    ''' </summary>
    ''' <param name="index"></param>
    ''' <remarks></remarks>
    Private Sub ToggleIntialSettingsMinMaxValues(index As Integer)

        ' CInt throws on empty or non-numeric text, so column 1 of rows 0 to 5 must hold numbers
        ' before any branch can run.
        Dim systemText As String = grdSettings.ActiveSheet.GetText(index, 0)
        Dim ChangeValue As String = grdSettings.ActiveSheet.GetText(index, 1)

        ' Rows are read here as follows: tempVPB2 from row 0, tempVPB from row 1, tempEndFoot from
        ' row 2, tempCleaningMode from row 3, tempADBD from row 4 and tempOnOff from row 5. These
        ' are the values as they were before the edit.
        Dim tempVPB As Integer = CInt(grdSettings.ActiveSheet.GetText(1, 1))
        Dim tempEndFoot As Integer = CInt(grdSettings.ActiveSheet.GetText(2, 1))
        Dim tempCleaningMode As Integer = CInt(grdSettings.ActiveSheet.GetText(3, 1))
        Dim tempADBD As Integer = CInt(grdSettings.ActiveSheet.GetText(4, 1))
        Dim tempOnOff As Integer = CInt(grdSettings.ActiveSheet.GetText(5, 1))
        Dim tempVPB2 As Integer = CInt(grdSettings.ActiveSheet.GetText(0, 1))

        'Reset all minmax cell texts to same color.
        For rowIndex As Integer = 3 To 10
            ' Every editable value goes back to dim gray first, so only one row can be black at a
            ' time.
            Select Case rowIndex
                Case 3, 5, 6, 7, 8, 10
                    grdSettings.ActiveSheet.Cells(rowIndex, 1).ForeColor = System.Drawing.Color.DimGray
            End Select
        Next

        'Here we toggle the min/max text color bases on if the cell can be edited or not.
        Select Case index
            ' Only the clicked row is turned black, and only if it is one of the editable rows.
            Case 3, 5, 6, 7, 8, 10
                grdSettings.ActiveSheet.Cells(index, 1).ForeColor = System.Drawing.Color.Black
        End Select

        'NOTE: IF AWMIN MODEL AND/OR CLEANER UPDATE IS EQUIPED, IS AUTO, OR BOTH EXTANT INTIAL SETTINGS MENU LINES ARE DIFFERENT, KEEP IN MIND!!!!!!!!!
        Select Case index
            ' An EditValue of -1 means the dialog was dismissed, and the method returns without
            ' changing the grid or mPattern. On success the new value goes to both FVPB and the
            ' cell, the load-screen combos are enabled when rows 1 or 2 hold values, and the
            ' grids, painting, composite graph and ratios are all rebuilt.
            Case 0
                'Volume Per Board
                Dim _index As New IncDecSettings(grdSettings.ActiveSheet.GetText(index, 0), index, CInt(grdSettings.ActiveSheet.GetText(index, 1)))
                _index.ShowDialog()
                If _index.EditValue = -1 Then Exit Sub
                mPattern.FVPB = _index.EditValue
                grdSettings.ActiveSheet.SetText(index, 1, _index.EditValue.ToString)
                If tempVPB <> -1 Then EnableLoadScreenCombos(0)
                If tempEndFoot <> -1 Then EnableLoadScreenCombos(1)
                SetGrid(fpForward, mPattern.Forwards)
                SetGrid(FpReverse, mPattern.Reverses)
                DoPaint()
                PopulateCompositeGraph()
                Ratios()
            ' Stores the new travel, then clamps AdvanceBufferDrop so it cannot exceed it. For
            ' example, with a new travel of 40 and row 4 holding 45, row 4 and AdvanceBufferDrop
            ' both become 40.
            Case 1
                'Pattern Distance
                Dim _index As New IncDecSettings(grdSettings.ActiveSheet.GetText(index, 0), index, CInt(ChangeValue))
                _index.ShowDialog()
                If _index.EditValue = -1 Then Exit Sub
                mPattern.Travel = _index.EditValue
                grdSettings.ActiveSheet.SetText(index, 1, mPattern.Travel.ToString)

                'Need code here to update advance buffer drop and verify it is not greater than the end footage
                If tempADBD > mPattern.Travel Then
                    grdSettings.ActiveSheet.SetText(4, 1, mPattern.Travel.ToString)
                    mPattern.AdvanceBufferDrop = mPattern.Travel
                End If

                ' When WinForms invokes an EventHandler with no arguments, it passes the control
                ' as the sender and empty event args. Here that runs the cancel handler on the UI
                ' thread before the patterns are changed.
                cmdFCancel.Invoke(New EventHandler(AddressOf cmdFCancel_Click))

                ' The last forward entry is made to end at the new travel. When there are no
                ' forward entries, Count - 1 is -1 and this step is skipped.
                Dim lastPattern As Integer = mPattern.Forwards.Count - 1
                If lastPattern <> -1 Then
                    mPattern.Forwards(lastPattern).EndFootage = mPattern.Travel
                End If

                ' FVPB is put back to the row 0 value read on entry.
                mPattern.FVPB = tempVPB2
                If tempVPB2 <> -1 Then EnableLoadScreenCombos(0)
                ' Keeps row 2 at least 5 below the travel. For example, with a travel of 40 and
                ' row 2 at 38, 40 - 38 = 2, which is under 5, so row 2 is set to 35.
                If tempEndFoot <> -1 Then If mPattern.Travel - tempEndFoot < 5 Then grdSettings.ActiveSheet.SetText(2, 1, mPattern.Travel - 5)
                ' While loading, the grid rebuild is skipped, but the painting, graph and ratios
                ' are still refreshed.
                If Not mIsLoading Then
                    SetGrid(fpForward, mPattern.Forwards)
                    SetGrid(FpReverse, mPattern.Reverses)
                End If
                DoPaint()
                PopulateCompositeGraph()
                Ratios()
            ' A cancelled dialog changes nothing. Otherwise the mode code is stored,
            ' SetOperationModeText rewrites row 3's caption, and the code is written into the
            ' value cell.
            Case 3
                'Operation Mode
                Dim _index As New OperationMode2(tempCleaningMode)
                _index.ShowDialog()
                If _index.DialogResult = DialogResult.Cancel Then
                    Exit Sub
                Else
                    mPattern.CleanOilBoth = CInt(_index.OperationModeValue)
                    SetOperationModeText(mPattern.CleanOilBoth)
                    grdSettings.ActiveSheet.SetText(3, 1, mPattern.CleanOilBoth.ToString)
                End If

            ' The dialog also receives tempVPB, the row 1 value. A value below tempEndFoot, the
            ' row 2 value, is refused with a balloon. For example, with row 2 at 30, entering 25
            ' leaves AdvanceBufferDrop unchanged.
            Case 4
                'Lower Buff Brush On In Reverse
                Dim _index As New IncDecSettings(grdSettings.ActiveSheet.GetText(index, 0), index, CInt(ChangeValue), tempVPB)
                _index.ShowDialog()
                If _index.EditValue = -1 Then Exit Sub
                If _index.EditValue < tempEndFoot Then
                    Common.doBalloon("Lower Buff Brush Turn On In Reverse Location cannot be  less than End Footage on first load screen Reverse.", 5)
                    Exit Sub
                Else
                    mPattern.AdvanceBufferDrop = _index.EditValue
                    grdSettings.ActiveSheet.SetText(index, 1, mPattern.AdvanceBufferDrop.ToString)
                End If
            ' Turning micro on demand on or off updates the UI, the row 5 ON/OFF text and the oil
            ' totals, and then rebuilds both grids and the graph.
            Case 5
                'Micro on demand
                Dim _index As New IncDecSettings(grdSettings.ActiveSheet.GetText(index, 0), index, CInt(grdSettings.ActiveSheet.GetText(index, 1)))
                _index.ShowDialog()
                If _index.EditValue = -1 Then Exit Sub
                mPattern.MicsPerLoadOnOff = _index.EditValue
                grdSettings.ActiveSheet.SetText(index, 1, _index.EditValue.ToString)
                SetMicsPerBoardUI(mPattern.MicsPerLoadOnOff)
                SetMicsPerLoadText(mPattern.MicsPerLoadOnOff)
                CalculateOilTotals(mPattern.MicsPerLoadOnOff)
                SetGrid(fpForward, mPattern.Forwards)
                SetGrid(FpReverse, mPattern.Reverses)
                DoPaint()
                PopulateCompositeGraph()
            ' A Percent of -1 means cancel. Column 3 shows the label for the chosen percent code.
            Case 6
                'Cleaner volume percent
                Dim _index As New SelectCleanerPercent(CInt(grdSettings.ActiveSheet.GetText(index, 1)))
                _index.ShowDialog()
                If _index.Percent = -1 Then Exit Sub
                mPattern.CleanerVolPercent = _index.Percent
                grdSettings.ActiveSheet.SetText(index, 1, _index.Percent.ToString)
                grdSettings.ActiveSheet.SetText(index, 3, SetCleanerPerCentText(_index.Percent))
                Dim percent As String = SetCleanerPerCentText(_index.Percent)
            ' A ratio value of 0 means nothing was chosen, and mPattern is left as it was.
            Case 7
                'Cleaner ratio main
                Dim _index As New CleanerMainRatio(mPattern.CleanerRatioMainMix)
                Dim ratioValue As Integer
                _index.ShowDialog()
                ratioValue = _index.mCleanerRatioValue
                If ratioValue = 0 Then Exit Sub
                mPattern.CleanerRatioMainMix = ratioValue
                grdSettings.ActiveSheet.SetText(7, 1, mPattern.CleanerRatioMainMix.ToString)
                grdSettings.ActiveSheet.SetText(7, 3, SetCleanerRatioText(mPattern.CleanerRatioMainMix))
            ' The dialog returns both a mix and a distance. The distance is also written into row
            ' 9 so that row stays in step with CleanerRatioBackEndDistance.
            Case 8
                'Cleaner ratio backend
                Dim _index As New CleanerBackEndRatio(mPattern.CleanerRatioBackEndDistance, mPattern.CleanerRatioBackEndMix)
                Dim ratioValue As Integer
                Dim ratioDistanceValue As Integer
                _index.ShowDialog()
                ratioValue = _index.mCleanerRatioBackEndValue
                ratioDistanceValue = _index.CleanerRatioBackEndDistance
                If ratioValue = 0 Then Exit Sub
                mPattern.CleanerRatioBackEndMix = ratioValue
                mPattern.CleanerRatioBackEndDistance = ratioDistanceValue
                grdSettings.ActiveSheet.SetText(8, 1, mPattern.CleanerRatioBackEndMix.ToString)
                grdSettings.ActiveSheet.SetText(8, 3, SetCleanerRatioText(mPattern.CleanerRatioBackEndMix))
                grdSettings.ActiveSheet.SetText(9, 1, ratioDistanceValue.ToString)
            Case 9
                'Raio Backend Distance
                Dim _index As New IncDecSettings(grdSettings.ActiveSheet.GetText(index, 0), index, CInt(grdSettings.ActiveSheet.GetText(index, 1)))
                _index.ShowDialog()
                If _index.EditValue = -1 Then Exit Sub
                mPattern.CleanerRatioBackEndDistance = _index.EditValue
                grdSettings.ActiveSheet.SetText(index, 1, _index.EditValue.ToString)
            ' Row 2 is hidden in SetInitialSettings, and clicking it opens no editor.
            Case 2
            ' The value 0 from gh means no selection. The value 10 sets IsBothTanks, and any other
            ' value clears it. The column 3 text comes from SetTankSelectionText, which depends on
            ' the tanks the pattern entries use.
            Case 10
                'Tanks to use
                Dim _index As New TankSelection(CInt(grdSettings.ActiveSheet.GetText(index, 1)))
                Dim tankValue As Integer
                _index.ShowDialog()
                tankValue = _index.gh
                If tankValue = 0 Then Exit Sub
                mPattern.TankSelection = tankValue
                If tankValue = 10 Then IsBothTanks = True Else IsBothTanks = False
                grdSettings.ActiveSheet.SetText(10, 1, mPattern.TankSelection.ToString)
                grdSettings.ActiveSheet.SetText(10, 3, SetTankSelectionText(tankValue))
                SetGrid(fpForward, mPattern.Forwards)
                SetGrid(FpReverse, mPattern.Reverses)
            ' An empty ConditionerName means no choice was made. Row 11 sets tank A's conditioner
            ' and row 12 sets tank B's.
            Case 11
                Dim _detergentChooser As New ConditionerType(grdSettings.ActiveSheet.GetText(11, 1))
                _detergentChooser.ShowDialog()
                If _detergentChooser.ConditionerName = "" Then
                    Exit Sub
                Else
                    mPattern.TankACondioner = _detergentChooser.ConditionerName
                    grdSettings.ActiveSheet.SetText(11, 1, _detergentChooser.ConditionerName)
                End If

            Case 12
                Dim _detergentChooser As New ConditionerType(grdSettings.ActiveSheet.GetText(12, 1))
                _detergentChooser.ShowDialog()
                If _detergentChooser.ConditionerName = "" Then Exit Sub Else mPattern.TankBCondioner = _detergentChooser.ConditionerName

                grdSettings.ActiveSheet.SetText(12, 1, _detergentChooser.ConditionerName)
        End Select

    End Sub

    ''' <summary>
    ''' Builds the label from the TankText of every forward and reverse entry. Each loop stops early
    ''' once both A and B have been seen, and the flags carry over into the second loop. For
    ''' example, forwards "A" and "A" with reverse "B" give "Multi Tank". With no entries, the
    ''' result is "N/A".
    ''' </summary>
    Private Function SetTankSelectionText(ByVal value As Integer) As String

        Dim valueText As String
        Dim foundA As Boolean = False
        Dim foundB As Boolean = False
        For Each itemF As Jalmeria.LoadScreenMicsPerLoad In mPattern.Forwards
            If itemF.TankText.Contains("A") Then foundA = True
            If itemF.TankText.Contains("B") Then foundB = True
            If foundB And foundA Then Exit For
        Next
        For Each itemR As Jalmeria.LoadScreenMicsPerLoad In mPattern.Reverses
            If itemR.TankText.Contains("A") Then foundA = True
            If itemR.TankText.Contains("B") Then foundB = True
            If foundB And foundA Then Exit For
        Next
        If foundA And foundB Then
            valueText = "Multi Tank"
        ElseIf foundA And Not foundB Then
            valueText = "A Only"
        ElseIf Not foundA And foundB Then
            valueText = "B Only"
        Else
            valueText = "N/A"
        End If
        Return valueText


    End Function

    ''' <summary>
    ''' Maps a percent code to its label. For example, 8 gives "25%". Code 1 and any unlisted code
    ''' both give "Normal".
    ''' </summary>
    Private Function SetCleanerPerCentText(ByVal value As Integer) As String
        Dim br5 As String
        Select Case value
            Case 1
                br5 = "Normal"
            Case 2
                br5 = "5%"
            Case 4
                br5 = "15%"
            Case 8
                br5 = "25%"
            Case 10
                br5 = "35%"
            Case 20
                br5 = "45%"
            Case 40
                br5 = "55%"
            Case Else
                br5 = "Normal"
        End Select
        Return br5
    End Function

    ''' <summary>
    ''' The returned text includes single quotes, so 8 gives '6:1' with the quotes. Any unlisted
    ''' code falls back to the same text as code 2.
    ''' </summary>
    Private Function SetCleanerRatioText(ByVal val As Integer) As String
        Dim br5 As String
        Select Case val
            Case 2
                br5 = "'4:1'"
            Case 4
                br5 = "'5:1'"
            Case 8
                br5 = "'6:1'"
            Case 10
                br5 = "'7:1'"
            Case 20
                br5 = "'8:1'"
            Case 40
                br5 = "'10:1'"
            Case 80
                br5 = "'19:1'"
            Case 100
                br5 = "'24:1'"
            Case 200
                br5 = "'33:1'"
            Case 400
                br5 = "'36.5:1'"
            Case 800
                br5 = "'40:1'"
            Case 1000
                br5 = "'50:1'"
            Case Else
                br5 = "'4:1'"
        End Select
        Return br5
    End Function

    ''' <summary>
    ''' Writes into column 0 of row 3, replacing that row's caption and not its value. Any code
    ''' other than 1, 2, 4 or 8 leaves the caption as it was.
    ''' </summary>
    Private Sub SetOperationModeText(ByVal index As Integer)
        Select Case index
            Case 1
                'clean AND CONDITION
                grdSettings.ActiveSheet.SetText(3, 0, "Clean and Condition")
            Case 2
                grdSettings.ActiveSheet.SetText(3, 0, "Only Clean")
            Case 4
                grdSettings.ActiveSheet.SetText(3, 0, "Only Condition")
            Case 8
                grdSettings.ActiveSheet.SetText(3, 0, "Only Dust")
        End Select
    End Sub

    ''' <summary>
    ''' Only 0 and 1 change the row 5 text; any other value leaves it untouched.
    ''' </summary>
    Private Sub SetMicsPerLoadText(ByVal index As Integer)
        Select Case index
            Case 0
                grdSettings.ActiveSheet.SetText(5, 3, "OFF")
            Case 1
                grdSettings.ActiveSheet.SetText(5, 3, "ON")
        End Select
    End Sub

    ''' <summary>
    ''' Copies the committed value of row mRowindex from the grid into mPattern and refreshes
    ''' whatever depends on it. Unlike the click path, no dialog is shown. Column 1 of rows 0 to 10
    ''' must hold numeric text, since every row is parsed with CInt before the branch is chosen.
    ''' </summary>
    Private Sub ProcessNewValueForIntialSettingsSystemsList(ByVal mRowindex As Integer)

        ' Rows are read here as follows: tempVPB from row 0, tempEndFoot from row 1, tempADBD from
        ' row 2 and tempADBD2 from row 4.
        Dim tempVPB As Integer = CInt(grdSettings.ActiveSheet.GetText(0, 1))
        Dim tempEndFoot As Integer = CInt(grdSettings.ActiveSheet.GetText(1, 1))
        Dim tempADBD As Integer = CInt(grdSettings.ActiveSheet.GetText(2, 1))
        Dim tempCleaningMode As Integer = CInt(grdSettings.ActiveSheet.GetText(3, 1))
        Dim tempADBD2 As Integer = CInt(grdSettings.ActiveSheet.GetText(4, 1))

        Dim tempOnOff As Integer = CInt(grdSettings.ActiveSheet.GetText(5, 1))

        Dim cleanerWaterVolPercent As Integer = CInt(grdSettings.ActiveSheet.GetText(6, 1))
        Dim cleanerRatioMainMix As Integer = CInt(grdSettings.ActiveSheet.GetText(7, 1))
        Dim cleanerRatioBackEndMix As Integer = CInt(grdSettings.ActiveSheet.GetText(8, 1))
        Dim cleanerRatioBackEndDistance As Integer = CInt(grdSettings.ActiveSheet.GetText(9, 1))
        Dim tankSelection As Integer = CInt(grdSettings.ActiveSheet.GetText(10, 1))

        Select Case mRowindex
            Case 0
                'Volume per board
                mPattern.FVPB = tempVPB
                ' Volume per board is also saved through Common.WriteSettings under
                ' DefaultMicroLiters.
                Common.WriteSettings("DefaultMicroLiters", CStr(tempVPB))
                If tempEndFoot <> -1 Then EnableLoadScreenCombos(0)
                If tempADBD <> -1 Then EnableLoadScreenCombos(1)
                SetGrid(fpForward, mPattern.Forwards)
                SetGrid(FpReverse, mPattern.Reverses)
                DoPaint()
                PopulateCompositeGraph()
                Ratios()
            Case 1
                'Pattern Distance e.g. End Location.
                If tempEndFoot = -1 Or mIsLoading Then Exit Sub
                cmdFCancel.Invoke(New EventHandler(AddressOf cmdFCancel_Click))

                Dim lastPattern As Integer = mPattern.Forwards.Count - 1
                If lastPattern <> -1 Then
                    mPattern.Forwards(lastPattern).EndFootage = tempEndFoot
                End If

                mPattern.FVPB = tempVPB
                mPattern.Travel = tempEndFoot
                If tempVPB <> -1 Then EnableLoadScreenCombos(0)
                ' Keeps row 2 at least 5 below the end location. For example, with an end of 60
                ' and row 2 at 57, row 2 becomes 55.
                If tempADBD <> -1 Then If tempEndFoot - tempADBD < 5 Then grdSettings.ActiveSheet.SetText(2, 1, tempEndFoot - 5)
                If Not mIsLoading Then
                    SetGrid(fpForward, mPattern.Forwards)
                    SetGrid(FpReverse, mPattern.Reverses)
                End If
                DoPaint()
                PopulateCompositeGraph()
                Ratios()

            Case 2
                'Break Location
                cmdRCancel.Invoke(New EventHandler(AddressOf cmdFCancel_Click))

                Dim tempVPB2 As Double = CDbl(grdSettings.ActiveSheet.GetText(mRowindex, 1))

                ' Returns early if row 2 is 0, if it already equals RTravel, or if loading. If the
                ' pattern distance in row 1 is still -1, the user is told to set it and row 2 is
                ' cleared.
                If tempADBD = 0 Or tempADBD = mPattern.RTravel Or mIsLoading Then Exit Sub
                If CInt(grdSettings.ActiveSheet.GetText(1, 1)) = -1 Then
                    Common.doBalloon("You need to set a pattern distance first!", 3)
                    grdSettings.ActiveSheet.SetText(mRowindex, 1, "")
                    Exit Sub
                End If

                ' Caps the reverse travel at the end location. For example, with row 2 at 50 and
                ' row 1 at 40, row 2 is rewritten as 40 and 40 is the value used.
                If tempADBD > tempEndFoot Then grdSettings.ActiveSheet.SetText(2, 1, tempEndFoot.ToString) : tempADBD = tempEndFoot

                If tempADBD = -1 Then Exit Sub

                mPattern.RTravel = tempADBD

                If tempVPB <> -1 Then EnableLoadScreenCombos(1)

                ' Makes sure at least one reverse entry exists before CheckForwardsAndReverse runs
                ' and the grids are rebuilt.
                If mPattern.Reverses.Count = 0 Then mPattern.Reverses.Add(2, 38, 0, 30, 2.0F, 40, 6, 0, "A")

                mPattern.CheckForwardsAndReverse()

                If Not mIsLoading Then
                    SetGrid(fpForward, mPattern.Forwards)
                    SetGrid(FpReverse, mPattern.Reverses)
                End If
                DoPaint()
                PopulateCompositeGraph()
                Ratios()

            Case 3
                'Operation Mode Cleaning Mode
                mPattern.CleanOilBoth = tempCleaningMode
                SetOperationModeText(tempCleaningMode)
            Case 4
                'Lower Buff Brish On in Reverse
                mPattern.AdvanceBufferDrop = tempADBD2

            Case 5
                'Micro on demand
                mPattern.MicsPerLoadOnOff = tempOnOff
                SetMicsPerBoardUI(mPattern.MicsPerLoadOnOff)
                SetMicsPerLoadText(mPattern.MicsPerLoadOnOff)
                CalculateOilTotals(tempOnOff)
                SetGrid(fpForward, mPattern.Forwards)
                SetGrid(FpReverse, mPattern.Reverses)
            Case 6
                'Cleaner water volume percent
                mPattern.CleanerVolPercent = cleanerWaterVolPercent
            Case 7
                'Cleaner ratio main mix
                mPattern.CleanerRatioMainMix = cleanerRatioMainMix
            Case 8
                'Cleaner ratio back mix.
                mPattern.CleanerRatioBackEndMix = cleanerRatioBackEndMix
            Case 9
                'Cleaner ratio back mix.
                mPattern.CleanerRatioBackEndDistance = cleanerRatioBackEndDistance
            Case 10
                'Tanks to use
                mPattern.TankSelection = tankSelection
        End Select

        ' After a commit, every editable value is set back to dim gray, including row 9. Row 9 is
        ' not in the set used by the click handler.
        For rowIndex As Integer = 3 To 10
            Select Case rowIndex
                'NOTE: Change Value links here to the New value listings.
                Case 3, 5, 6, 7, 8, 9, 10
                    grdSettings.ActiveSheet.Cells(rowIndex, 1).ForeColor = System.Drawing.Color.DimGray
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Blocks Enter and line feed in the notes box by comparing the character code with the Keys
    ''' values and marking the key as handled.
    ''' </summary>
    Private Sub txtNotes_KeyPress(sender As Object, e As KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Return Or Asc(e.KeyChar) = Keys.LineFeed Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Keeps the forward stop selection at the same index as the forward start.
    ''' </summary>
    Private Sub drpFStart_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpFStart.SelectedIndexChanged

        drpFStop.SelectedIndex = drpFStart.SelectedIndex

    End Sub

    ''' <summary>
    ''' Does the same for the reverse start and stop selections.
    ''' </summary>
    Private Sub drpRStart_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles drpRStart.SelectedIndexChanged
        drpRStop.SelectedIndex = drpRStart.SelectedIndex
    End Sub

#End Region


End Class
