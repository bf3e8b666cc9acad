''' <summary>
''' Names the conditioner of a tank (settings grid rows 11 and 12). ConditionerName stays "" when
''' the dialog is cancelled or left empty, and the caller then keeps the old name.
''' </summary>
Public Class ConditionerType

    Public ConditionerName As String = ""

    Public Sub New(ByVal CurrentConditioner As String)
        InitializeComponent()
        txtConditioner.Text = CurrentConditioner
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ConditionerName = Trim(txtConditioner.Text)
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ConditionerName = ""
        Close()
    End Sub
End Class
