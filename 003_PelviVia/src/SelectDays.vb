''' <summary>
''' Picks the days for "send to several days". arrDays holds the chosen days as 0 = Monday to
''' 6 = Sunday, in week order; it stays empty when the dialog is cancelled.
''' </summary>
Public Class SelectDays

    Public arrDays As New ArrayList

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim days() As CheckBox = {chkMon, chkTues, chkWed, chkThurs, chkFri, chkSat, chkSun}
        arrDays.Clear()
        For i As Integer = 0 To days.Length - 1
            If days(i).Checked Then arrDays.Add(i)
        Next
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        arrDays.Clear()
        Close()
    End Sub
End Class
