''' <summary>
''' A start-page tile: a picture with its title below. A click on any part raises LabelClicked.
''' </summary>
Public Class MainPicLabel

    Public Event LabelClicked()

    Public Property Picture() As Image
        Get
            Return picTile.Image
        End Get
        Set(ByVal value As Image)
            picTile.Image = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal value As String)
            lblTitle.Text = value
        End Set
    End Property

    Public Property TitleForColor() As Color
        Get
            Return lblTitle.ForeColor
        End Get
        Set(ByVal value As Color)
            lblTitle.ForeColor = value
        End Set
    End Property

    Private Sub Tile_Click(sender As Object, e As EventArgs) Handles picTile.Click, lblTitle.Click, Me.Click
        RaiseEvent LabelClicked()
    End Sub
End Class
