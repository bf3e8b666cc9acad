Partial Public Class pPatternDesign
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Paints the overhead view (FpLane: a row per board, board 1 at row 0, and a column per
    ''' foot). Screens are walked as Graph3DForward walks them: each screen covers the feet after
    ''' the previous screen's end footage up to its own, and a screen with loads colours its boards
    ''' Start to Stop over those feet. Forward screens are blue, reverse screens green, both teal.
    ''' </summary>
    Private Sub DoPaint()
        If mPattern Is Nothing Then Exit Sub
        Dim sheet As FarPoint.Win.Spread.SheetView = FpLane.ActiveSheet
        Dim Painted(sheet.RowCount - 1, sheet.ColumnCount - 1) As Integer
        PaintScreens(mPattern.Forwards, Painted, 1)
        PaintScreens(mPattern.Reverses, Painted, 2)
        For r As Integer = 0 To sheet.RowCount - 1
            For c As Integer = 0 To sheet.ColumnCount - 1
                Select Case Painted(r, c)
                    Case 1
                        sheet.Cells(r, c).BackColor = Color.RoyalBlue
                    Case 2
                        sheet.Cells(r, c).BackColor = Color.LimeGreen
                    Case 3
                        sheet.Cells(r, c).BackColor = Color.Teal
                    Case Else
                        sheet.Cells(r, c).BackColor = Color.Empty
                End Select
            Next
        Next
    End Sub

    Private Sub PaintScreens(ByVal Screens As Jalmeria.PatternLoadScreensMicsPerLoad, ByVal Painted(,) As Integer, ByVal Mark As Integer)
        Dim LastEndFootage As Integer = 0
        For Each Screen As Jalmeria.LoadScreenMicsPerLoad In Screens
            Dim EndFootage As Integer = CInt(Screen.EndFootage)
            If Screen.Loads > 0 Then
                For foot As Integer = LastEndFootage To Math.Min(EndFootage, Painted.GetUpperBound(1))
                    For board As Integer = Math.Max(Screen.Start, 1) To Math.Min(Screen.Stop, Painted.GetUpperBound(0) + 1)
                        Painted(board - 1, foot) = Painted(board - 1, foot) Or Mark
                    Next
                Next
            End If
            LastEndFootage = EndFootage + 1
        Next
    End Sub

End Class
