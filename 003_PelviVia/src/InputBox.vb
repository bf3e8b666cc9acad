''' <summary>
''' Asks for a text entry under a title given by the caller, who reads InputResult after the box
''' closes; Cancel sets it to an empty string.
''' </summary>
Public Class InputBox

    Public Property BoxTitle As String
    Public Property InputResult As String

    Public Sub New(ByVal CurTitle As String)

        ' Dies ist erforderlich für den Designer.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.Title.Text = CurTitle

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Blank entries keep the box open, and the untrimmed text is stored.
        If Trim(txtResult.Text) <> "" Then
            Me.InputResult = txtResult.Text
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.InputResult = ""
        Me.Close()
    End Sub
End Class
