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

End Class
