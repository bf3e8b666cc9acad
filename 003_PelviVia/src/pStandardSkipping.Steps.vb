Partial Public Class pStandardSkipping
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region " Set Selected Row and Values from the Grid"

    Private Sub grdLeftToRight_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles grdLeftToRight.SelectionChanged
        SetValuesFromGrid(grdLeftToRight)
    End Sub

    Private Sub grdRightToLeft_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles grdRightToLeft.SelectionChanged
        SetValuesFromGrid(grdRightToLeft)
    End Sub

    Private Sub SelectRow(ByVal rIndex As Integer, ByVal grd As FarPoint.Win.Spread.FpSpread)
        grd.ActiveSheet.Models.Selection.SetSelection(rIndex, 0, 1, grd.Sheets(0).Columns.Count)
    End Sub

    ''' <summary>
    ''' Copies the active row (lane pair, steps 1, 2, 7 and 8) into the lane and step labels. The
    ''' inch and centimetre figures use 0.31 inch per count, taken from pGlobalLaneToLaneAdjustments
    ''' (inferred: this page states no factor). An empty or bad row leaves the labels blank.
    ''' </summary>
    Private Sub SetValuesFromGrid(ByVal grd As FarPoint.Win.Spread.FpSpread)
        Dim rIndex As Integer = grd.ActiveSheet.ActiveRowIndex
        lblStartLane.Text = GetStartLane(grd.ActiveSheet.GetText(rIndex, 0))
        lblEndLane.Text = GetEndLane(grd.ActiveSheet.GetText(rIndex, 0))
        Dim Values() As Label = {lblStep1Value, lblStep2Value, lblStep7Value, lblStep8Value}
        Dim Inches() As Label = {lblStep1ValueInches, lblStep2ValueInches, lblStep7ValueInches, lblStep8ValueInches}
        Dim Cent() As Label = {lblStep1ValueCent, lblStep2ValueCent, lblStep7ValueCent, lblStep8ValueCent}
        For i As Integer = 0 To 3
            Dim v As String = grd.ActiveSheet.GetText(rIndex, i + 1)
            Values(i).Text = v
            If IsNumeric(v) Then
                Inches(i).Text = FormatNumber(CDbl(v) * 0.31, 2)
                Cent(i).Text = FormatNumber(CDbl(v) * 0.31 * 2.54, 2)
            Else
                Inches(i).Text = ""
                Cent(i).Text = ""
            End If
        Next
    End Sub

    ''' <summary>
    ''' The lane pair is "start-end", e.g. "12-13" gives 12 and 13.
    ''' </summary>
    Private Function GetStartLane(ByVal SelectedLanes As String) As String
        Return SelectedLanes.Split("-"c)(0)
    End Function

    Private Function GetEndLane(ByVal SelectedLanes As String) As String
        Return If(SelectedLanes.Contains("-"), SelectedLanes.Substring(SelectedLanes.IndexOf("-") + 1), "")
    End Function

#End Region

#Region " Next, Previous, Steps and Plus/Minus"

    ''' <summary>
    ''' The chosen direction is the one whose button is lit (LightYellow), as in
    ''' pGlobalLaneToLaneAdjustments. Nothing is returned before a direction is chosen.
    ''' </summary>
    Private Function ActiveGrid() As FarPoint.Win.Spread.FpSpread
        If btnLeftToRight.BackColor = Color.LightYellow Then Return grdLeftToRight
        If btnRightToLeft.BackColor = Color.LightYellow Then Return grdRightToLeft
        Return Nothing
    End Function

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        GoToRow(1)
    End Sub

    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        GoToRow(-1)
    End Sub

    ''' <summary>
    ''' Moves the active row of the chosen grid by Offset rows. It stops at the first and the last
    ''' row.
    ''' </summary>
    Private Sub GoToRow(ByVal Offset As Integer)
        Dim grd As FarPoint.Win.Spread.FpSpread = ActiveGrid()
        If grd Is Nothing Then Exit Sub
        Dim ActiveRow As Integer = grd.ActiveSheet.ActiveRowIndex + Offset
        If ActiveRow < 0 OrElse ActiveRow > grd.ActiveSheet.RowCount - 1 Then Exit Sub
        grd.ActiveSheet.ActiveRowIndex = ActiveRow
        SelectRow(ActiveRow, grd)
        SetValuesFromGrid(grd)
        grd.ShowRow(0, ActiveRow, FarPoint.Win.Spread.VerticalPosition.Top)
    End Sub

    ''' <summary>
    ''' Steps 2, 7 and 8 are selected as lblStep1_Click selects step 1: the clicked step and its
    ''' value turn LightYellow, the others are reset, and the plus and minus buttons are enabled.
    ''' </summary>
    Private Sub lblStep_Click(sender As Object, e As EventArgs) Handles lblStep2.Click, lblStep7.Click, lblStep8.Click
        Dim grd As FarPoint.Win.Spread.FpSpread = ActiveGrid()
        If grd Is Nothing OrElse Not grd.Enabled Then Exit Sub
        Dim Steps() As Label = {lblStep1, lblStep2, lblStep7, lblStep8}
        Dim Values() As Label = {lblStep1Value, lblStep2Value, lblStep7Value, lblStep8Value}
        For i As Integer = 0 To 3
            Steps(i).BackColor = If(Steps(i) Is sender, Color.LightYellow, Color.Transparent)
            Steps(i).ForeColor = If(Steps(i) Is sender, Color.Black, Color.White)
            Values(i).BackColor = Steps(i).BackColor
            Values(i).ForeColor = Steps(i).ForeColor
        Next
        btnMinus1.Enabled = True
        btnMinus10.Enabled = True
        btnPlus1.Enabled = True
        btnPlus10.Enabled = True
    End Sub

    Private Sub btnMinus10_Click(sender As Object, e As EventArgs) Handles btnMinus10.Click
        IncDecValues(-10)
    End Sub

    Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
        IncDecValues(-1)
    End Sub

    Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click
        IncDecValues(1)
    End Sub

    Private Sub btnPlus10_Click(sender As Object, e As EventArgs) Handles btnPlus10.Click
        IncDecValues(10)
    End Sub

    ''' <summary>
    ''' Adds Pulses to the selected step (grid columns 1 to 4 for steps 1, 2, 7 and 8) of the active
    ''' row, or of every row while that step's EDIT ALL box is checked. The grid is bound to its
    ''' DataSet, so Send and Save take the new values.
    ''' </summary>
    Private Sub IncDecValues(ByVal Pulses As Integer)
        Dim grd As FarPoint.Win.Spread.FpSpread = ActiveGrid()
        If grd Is Nothing Then Exit Sub
        Dim Steps() As Label = {lblStep1, lblStep2, lblStep7, lblStep8}
        Dim EditAll() As CheckBox = {rdAllStep1, rdAllStep2, Nothing, rdAllStep8}
        For i As Integer = 0 To 3
            If Steps(i).BackColor <> Color.LightYellow Then Continue For
            For r As Integer = 0 To grd.ActiveSheet.RowCount - 1
                If r <> grd.ActiveSheet.ActiveRowIndex AndAlso (EditAll(i) Is Nothing OrElse Not EditAll(i).Checked) Then Continue For
                Dim v As String = grd.ActiveSheet.GetText(r, i + 1)
                If IsNumeric(v) Then grd.ActiveSheet.SetText(r, i + 1, (CInt(v) + Pulses).ToString)
            Next
        Next
        SetValuesFromGrid(grd)
    End Sub

#End Region

#Region " Open and Delete Files"

    Private Sub mnuOpenLeftToRightFile_Click(sender As Object, e As EventArgs) Handles mnuOpenLeftToRightFile.Click
        Try
            Dim objPatterns As New PatternList(Common.AppPath & "LaneToLaneLR", "xml")
            objPatterns.ShowDialog()
            If objPatterns.FilePath = "" Then Exit Sub
            ' OpenPatternFromFile selects row 0 and shows its values; as after a read, only the
            ' left-to-right commands stay enabled.
            OpenPatternFromFile(objPatterns.FilePath, "L")
            grdLeftToRight.Enabled = True
            btnNext.Enabled = True
            btnPrevious.Enabled = True
            mnuSendLeftToRight.Enabled = True
            mnuSendRightToLeft.Enabled = False
            mnuSaveLeftToRight.Enabled = True
            mnuSaveRightToLeft.Enabled = False
            grdLeftToRight.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Top)
        Catch ex As Exception

            mnuSendLeftToRight.Enabled = False
            mnuSaveLeftToRight.Enabled = False
            doBalloon(ex.Message, 3)

        End Try
    End Sub

    Private Sub mnuDeleteLeftToRight_Click(sender As Object, e As EventArgs) Handles mnuDeleteLeftToRight.Click
        DeletePattern("LaneToLaneLR")
    End Sub

    Private Sub mnuDeleteRightToLeft_Click(sender As Object, e As EventArgs) Handles mnuDeleteRightToLeft.Click
        DeletePattern("LaneToLaneRL")
    End Sub

    ''' <summary>
    ''' The file chosen from the folder's list is deleted without a further prompt.
    ''' </summary>
    Private Sub DeletePattern(ByVal Folder As String)
        Dim objPatterns As New PatternList(Common.AppPath & Folder, "xml")
        objPatterns.ShowDialog()
        If objPatterns.FilePath <> "" Then IO.File.Delete(objPatterns.FilePath)
    End Sub

#End Region

End Class
