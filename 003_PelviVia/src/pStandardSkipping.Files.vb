' Manages pattern files and switches between the left-to-right and right-to-left grids. Each
' direction has its own DataSet, its own grid and its own folder under Common.AppPath. Opening a
' file reads the XML into that direction's DataSet and binds its "System" table to the grid, then
' selects row 0 and pushes that row's values out through SetValuesFromGrid. The two direction
' buttons swap which grid is visible and which menu items are enabled, and they enable send, save
' and the step buttons only when cell (0,1) of that grid has text.
Partial Public Class pStandardSkipping
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "members"

#End Region

#Region "events"

    ''' <summary>
    ''' Loads a right-to-left pattern chosen from the LaneToLaneRL folder, then fills the lane
    ''' labels from row 0 and enables the right-to-left send, save and delete items.
    ''' </summary>
    Private Sub mnuOpenRightToLeftFile_Click(sender As Object, e As EventArgs) Handles mnuOpenRightToLeftFile.Click

        ' If a read or a grid call fails, the handler shows the error and disables right-to-left
        ' send and save. Anything else already changed before the failure stays changed.
        Try

            Dim objPatterns As New PatternList(Common.AppPath & "LaneToLaneRL", "xml")
            objPatterns.ShowDialog()

            ' An empty FilePath means no file was picked, so the handler returns without changing
            ' anything.
            If objPatterns.FilePath = "" Then Exit Sub

            OpenPatternFromFile(objPatterns.FilePath, "R")

            ' Row 0 is made active again so that the lane labels below read column 0 of the first
            ' row.
            grdRightToLeft.ActiveSheet.ActiveRowIndex = 0
            SelectRow(0, Me.grdRightToLeft)

            ' GetStartLane and GetEndLane each parse the same column 0 text of the active row.
            lblStartLane.Text = GetStartLane(Me.grdRightToLeft.ActiveSheet.GetText(Me.grdRightToLeft.ActiveSheet.ActiveRowIndex, 0))
            lblEndLane.Text = GetEndLane(Me.grdRightToLeft.ActiveSheet.GetText(Me.grdRightToLeft.ActiveSheet.ActiveRowIndex, 0))

            grdRightToLeft.Enabled = True
            btnNext.Enabled = True
            btnPrevious.Enabled = True

            ' Only the right-to-left items are left on, so that menu actions apply to the grid
            ' that was just loaded.
            mnuSendLeftToRight.Enabled = False
            mnuSendRightToLeft.Enabled = True
            mnuSaveLeftToRight.Enabled = False
            mnuSaveRightToLeft.Enabled = True
            mnuDeleteLeftToRight.Enabled = False
            mnuDeleteRightToLeft.Enabled = True

            ' Scrolls the grid so that row 0 sits at the top.
            grdRightToLeft.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Top)

        Catch ex As Exception

            mnuSendRightToLeft.Enabled = False
            mnuSaveRightToLeft.Enabled = False
            doBalloon(ex.Message, 3)

        End Try
    End Sub

    ''' <summary>
    ''' An empty FileName skips the save. Otherwise the whole dsLeftToRight is written as XML into
    ''' the LaneToLaneLR folder, using the returned name exactly as given.
    ''' </summary>
    Private Sub SaveLeftToRight()

        Dim objPatternSave As New SaveBox(True, False)
        objPatternSave.ShowDialog()

        If objPatternSave.FileName = "" Then Exit Sub

        Dim myPatternName As String = objPatternSave.FileName
        dsLeftToRight.WriteXml(Common.AppPath & "LaneToLaneLR\" & myPatternName)

    End Sub

    ''' <summary>
    ''' Mirrors SaveLeftToRight with False as the first SaveBox argument. It writes dsRightToLeft
    ''' into LaneToLaneRL, the folder that mnuOpenRightToLeftFile lists.
    ''' </summary>
    Private Sub SaveRightToLeft()

        Dim objPatternSave As New SaveBox(False, False)
        objPatternSave.ShowDialog()

        If objPatternSave.FileName = "" Then Exit Sub

        Dim myPatternName As String = objPatternSave.FileName
        dsRightToLeft.WriteXml(Common.AppPath & "LaneToLaneRL\" & myPatternName)

    End Sub

    ''' <summary>
    ''' LeftOrRight must be "L" or "R", and any other value does nothing. Each branch replaces the
    ''' rows, binds and formats the grid, then selects row 0 and pushes its values.
    ''' </summary>
    Private Sub OpenPatternFromFile(ByVal Path As String, ByVal LeftOrRight As String)

        Select Case LeftOrRight

            Case "L"

                ' ReadXml merges into existing data, so the table is cleared first. This makes the
                ' file's rows replace the old ones instead of being added after them.
                dsLeftToRight.Tables("System").Clear()

                dsLeftToRight.ReadXml(Path)
                grdLeftToRight.DataSource = dsLeftToRight.Tables("System")
                SetGridSettings(grdLeftToRight.Sheets(0))

                grdLeftToRight.ActiveSheet.ActiveRowIndex = 0
                SelectRow(0, Me.grdLeftToRight)
                SetValuesFromGrid(Me.grdLeftToRight)

            Case "R"

                dsRightToLeft.Tables("System").Clear()

                dsRightToLeft.ReadXml(Path)
                grdRightToLeft.DataSource = dsRightToLeft.Tables("System")
                SetGridSettings(grdRightToLeft.Sheets(0))

                grdRightToLeft.ActiveSheet.ActiveRowIndex = 0
                SelectRow(0, Me.grdRightToLeft)
                SetValuesFromGrid(Me.grdRightToLeft)

        End Select

    End Sub

    ''' <summary>
    ''' These delegate signatures are for load-completed, read-done and write-done notifications.
    ''' The read and write ones pass an address string.
    ''' </summary>
    Public Delegate Sub LoadCompletedEventHandler()
    Public Delegate Sub ReadDoneEventHandler(ByVal Address As String)
    Public Delegate Sub WriteDoneEventHandler(ByVal Address As String)

    ''' <summary>
    ''' Highlights the left-to-right button and enables only the left-to-right open, read and delete
    ''' items. The rest of the state depends on whether that grid holds data.
    ''' </summary>
    Private Sub SetLeftToRight()

        btnLeftToRight.BackColor = Color.LightYellow
        btnLeftToRight.ForeColor = Color.Black
        btnRightToLeft.BackColor = Color.Transparent

        mnuOpenLeftToRightFile.Enabled = True
        mnuOpenRightToLeftFile.Enabled = False

        mnuReadLeftToRight.Enabled = True
        mnuReadRightToLeft.Enabled = False

        mnuDeleteLeftToRight.Enabled = True
        mnuDeleteRightToLeft.Enabled = False

        ' Text in row 0, column 1 is taken to mean a pattern is loaded. If it is there, send, save
        ' and the step buttons are enabled and row 0 is reselected.
        If Me.grdLeftToRight.ActiveSheet.GetText(0, 1) <> "" Then

            mnuSendLeftToRight.Enabled = True
            mnuSendRightToLeft.Enabled = False
            mnuSaveLeftToRight.Enabled = True
            mnuSaveRightToLeft.Enabled = False

            btnPlus1.Enabled = True
            btnPlus10.Enabled = True
            btnMinus1.Enabled = True
            btnMinus10.Enabled = True

            grdLeftToRight.ActiveSheet.ActiveRowIndex = 0
            SelectRow(0, Me.grdLeftToRight)
            SetValuesFromGrid(Me.grdLeftToRight)

        Else

            mnuSendLeftToRight.Enabled = False
            mnuSendRightToLeft.Enabled = False
            mnuSaveLeftToRight.Enabled = False
            mnuSaveRightToLeft.Enabled = False

            btnPlus1.Enabled = False
            btnPlus10.Enabled = False
            btnMinus1.Enabled = False
            btnMinus10.Enabled = False

            ' Reset the labels
            lblStep1.BackColor = Color.Transparent
            lblStep2.BackColor = Color.Transparent

            lblStep7.BackColor = Color.Transparent
            lblStep8.BackColor = Color.Transparent

            lblStep1Value.BackColor = Color.Transparent
            lblStep2Value.BackColor = Color.Transparent

            lblStep7Value.BackColor = Color.Transparent
            lblStep8Value.BackColor = Color.Transparent

        End If

        ' Only one grid is visible at a time, the one for the chosen direction.
        grdLeftToRight.Visible = True
        grdRightToLeft.Visible = False

    End Sub

    Private Sub btnLeftToRight_Click(sender As Object, e As EventArgs) Handles btnLeftToRight.Click
        SetLeftToRight()
    End Sub

    ''' <summary>
    ''' Repeats SetLeftToRight inline with the two directions swapped, so a change to one of them
    ''' needs the same change in the other.
    ''' </summary>
    Private Sub btnRightToLeft_Click(sender As Object, e As EventArgs) Handles btnRightToLeft.Click

        btnLeftToRight.BackColor = Color.Transparent
        btnRightToLeft.BackColor = Color.LightYellow
        btnRightToLeft.ForeColor = Color.Black

        mnuOpenLeftToRightFile.Enabled = False
        mnuOpenRightToLeftFile.Enabled = True

        mnuReadLeftToRight.Enabled = False
        mnuReadRightToLeft.Enabled = True

        mnuDeleteLeftToRight.Enabled = False
        mnuDeleteRightToLeft.Enabled = True

        If Me.grdRightToLeft.ActiveSheet.GetText(0, 1) <> "" Then

            mnuSendLeftToRight.Enabled = False
            mnuSendRightToLeft.Enabled = True
            mnuSaveLeftToRight.Enabled = False
            mnuSaveRightToLeft.Enabled = True

            btnPlus1.Enabled = True
            btnPlus10.Enabled = True
            btnMinus1.Enabled = True
            btnMinus10.Enabled = True

            grdRightToLeft.ActiveSheet.ActiveRowIndex = 0
            SelectRow(0, Me.grdRightToLeft)
            SetValuesFromGrid(Me.grdRightToLeft)

        Else

            mnuSendLeftToRight.Enabled = False
            mnuSendRightToLeft.Enabled = False
            mnuSaveLeftToRight.Enabled = False
            mnuSaveRightToLeft.Enabled = False

            btnPlus1.Enabled = False
            btnPlus10.Enabled = False
            btnMinus1.Enabled = False
            btnMinus10.Enabled = False

            ' Reset the labels
            lblStep1.BackColor = Color.Transparent
            lblStep2.BackColor = Color.Transparent

            lblStep7.BackColor = Color.Transparent
            lblStep8.BackColor = Color.Transparent

            lblStep1Value.BackColor = Color.Transparent
            lblStep2Value.BackColor = Color.Transparent

            lblStep7Value.BackColor = Color.Transparent
            lblStep8Value.BackColor = Color.Transparent

        End If

        grdLeftToRight.Visible = False
        grdRightToLeft.Visible = True

    End Sub

    ''' <summary>
    ''' Both save menu handlers just call the matching save routine.
    ''' </summary>
    Private Sub mnuSaveLeftToRight_Click(sender As Object, e As EventArgs) Handles mnuSaveLeftToRight.Click
        SaveLeftToRight()
    End Sub

    Private Sub mnuSaveRightToLeft_Click(sender As Object, e As EventArgs) Handles mnuSaveRightToLeft.Click
        SaveRightToLeft()
    End Sub

#End Region

End Class
