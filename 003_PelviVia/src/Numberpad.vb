''' <summary>
''' Shows an on-screen keypad dialog that builds a short entry in a text box and returns it through
''' Numbers. The constructor seeds both the box and Numbers with the passed value. Keypad buttons
''' append to the box, OK copies the trimmed text into Numbers and Cancel blanks it, so callers read
''' Numbers once the form closes.
''' </summary>
Public Class NumberPad
    Private _Numbers As String
    Property Numbers() As String
        Get
            Return _Numbers
        End Get
        Set(ByVal Value As String)
            _Numbers = Value
        End Set
    End Property
    Public ExitRequest As Boolean = False
    Public Sub New(ByVal msg As String, ByVal LaneCount As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        lblProperty.Text = msg

        txtPin.Text = LaneCount
        Numbers = LaneCount

        ' Masking applies only when the caption exactly matches this text.
        If msg = "Enter Password" Then
            txtPin.PasswordChar = "*"c
        End If

    End Sub
    Private Sub btn_Click(sender As Object, e As EventArgs) Handles btn7.Click, btn9.Click, btn8.Click, btn3.Click, btn1.Click, btn0.Click, btn5.Click, btn4.Click, btn2.Click, btn6.Click, btnDot.Click
        ' Appending is allowed while the box holds three characters or fewer, so typing stops at
        ' four: "123" plus "7" gives "1237", and later clicks are ignored.
        If txtPin.Text.Length <= 3 Then
            Dim Nmbercode As String = DirectCast(sender, Button).Text
            txtPin.Text = txtPin.Text & Nmbercode
        End If
    End Sub
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ' This empties only the box; Numbers keeps its last value until OK or Cancel.
        txtPin.Text = ""
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Numbers = ""
        Me.Close()
    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Numbers is stored before Dispose, so the caller can still read it afterwards.
        Numbers = Trim(txtPin.Text)
        Me.Dispose()
        Me.Close()
    End Sub
End Class
