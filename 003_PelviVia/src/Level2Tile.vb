''' <summary>
''' The tile the second-level pages use as a button. A click anywhere on it raises LabelClicked,
''' which is how the user moves to the page the tile names.
''' </summary>
Public Class Level2Tile

    Public Event LabelClicked()
    Public Event Label_MouseDown()
    Public Event Label_MouseUp()

    Public Property Title() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal value As String)
            lblTitle.Text = value
        End Set
    End Property

    Private Sub lblTitle_Click(sender As Object, e As EventArgs) Handles lblTitle.Click, Me.Click
        RaiseEvent LabelClicked()
    End Sub

    Private Sub lblTitle_MouseDown(sender As Object, e As MouseEventArgs) Handles lblTitle.MouseDown
        RaiseEvent Label_MouseDown()
    End Sub

    Private Sub lblTitle_MouseUp(sender As Object, e As MouseEventArgs) Handles lblTitle.MouseUp
        RaiseEvent Label_MouseUp()
    End Sub
End Class
