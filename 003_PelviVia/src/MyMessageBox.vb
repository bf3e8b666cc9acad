''' <summary>
''' Shows a message in a dialog that can close itself after a countdown. The constructors set the
''' label and pass the timeout to the TimeOut property, which starts a one-second timer. Each tick
''' lowers the count, and at zero the form's DialogResult becomes No, which ends the dialog when it
''' is shown modally. OK and Cancel instead return their own buttons' DialogResult.
''' </summary>
Public Class MyMessageBox

    Private mTimeOut As Integer

    Public Sub New(ByVal msg As String, ByVal OKText As String, ByVal tTimeout As Integer)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        With Me
            lblAlert.Text = msg
            mTimeOut = tTimeout
            Me.TimeOut = tTimeout
        End With

        ' Only a timeout of -1 shows Cancel; other negative values hide both the countdown and
        ' Cancel, leaving OK alone.
        If tTimeout = -1 Then
            btnCancel.Visible = True
        Else
            btnCancel.Visible = False
        End If
        btnOK.Text = OKText
    End Sub

    Public Sub New(ByVal msg As String, ByVal tTimeout As Integer)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        With Me
            lblAlert.Text = msg
            mTimeOut = tTimeout
            Me.TimeOut = tTimeout

        End With

        If tTimeout = -1 Then
            btnCancel.Visible = True
        Else
            btnCancel.Visible = False
        End If
    End Sub


    Public Property TimeOut() As Integer
        Get
            Return mTimeOut
        End Get
        Set(ByVal value As Integer)
            If value >= 0 Then
                mTimeOut = value
                lblTimer.Text = mTimeOut.ToString
                Timer1.Interval = 1000
                Timer1.Enabled = True
            Else
                mTimeOut = 0
                Me.lblTimer.Visible = False
                Timer1.Enabled = False
            End If
        End Set
    End Property

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' With a timeout of 3, the label reads 3, then 2 and 1, and the third tick reaches 0 and
        ' answers No.
        mTimeOut -= 1
        If mTimeOut <= 0 Then
            Timer1.Enabled = False
            Me.DialogResult = Windows.Forms.DialogResult.No
        Else
            lblTimer.Text = mTimeOut.ToString
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = btnOK.DialogResult
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = btnCancel.DialogResult
    End Sub

End Class
