''' <summary>
''' Collects a PIN of up to three digits in a modal-style keypad form whose caller message appears
''' in the alert label. Each digit button appends its own caption, and presses are ignored once
''' three characters are entered. OK stores the trimmed entry in Password and closes only when it
''' has at least three characters, otherwise showing a balloon and blanking Password. Cancel blanks
''' Password before closing, so an empty Password means no accepted PIN.
''' </summary>
Public Class PasswordBox

    Public Property Password As String
    Public Sub New(ByVal msg As String)
        InitializeComponent()
        Me.lblAlert.Text = msg
    End Sub


    Private Sub btn_Click(sender As Object, e As EventArgs) Handles btn1.Click, btn2.Click, btn3.Click, btn4.Click, btn5.Click, btn6.Click, btn7.Click, btn8.Click, btn9.Click, btn0.Click
        If Me.txtPin.Text.Length < 3 Then
            Dim t As String = CType(sender, Button).Text
            Me.txtPin.Text = Me.txtPin.Text & t
        End If
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        Me.txtPin.Text = ""
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Password = ""
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Password = Trim(Me.txtPin.Text)

        If Trim(Me.Password).Length <= 2 Then
            Common.doBalloon("No Password Set, Must Have 3 Digits!", 3)
            Me.Password = ""
            Return
        End If
        Me.Close()
    End Sub

End Class
