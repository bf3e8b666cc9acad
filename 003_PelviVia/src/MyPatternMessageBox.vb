''' <summary>
''' Shows a message and a slot text in a dialog that answers No by itself when a countdown runs out.
''' The constructors set the labels and pass the timeout to the TimeOut property, which arms a
''' one-second timer. Timer1_Tick lowers the count and sets DialogResult to No at zero, closing a
''' modal dialog, while OK and Cancel return their buttons' DialogResult.
''' </summary>
Public Class MyPatternMessageBox

    Private mTimeOut As Integer

    Public Sub New(ByVal msg As String, ByVal OKText As String, ByVal tTimeout As Integer, ByVal Slot As String)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        With Me
            lblAlert.Text = msg
            lblSlot.Text = Slot
            mTimeOut = tTimeout
            Me.TimeOut = tTimeout
        End With

        ' Cancel is shown only for a timeout of -1, where the setter also turns the countdown off
        ' and hides it.
        If tTimeout = -1 Then
            btnCancel.Visible = True
        Else
            btnCancel.Visible = False
        End If
        btnOK.Text = OKText
    End Sub

    ''' <summary>
    ''' This shorter constructor leaves lblSlot and the OK caption as the designer set them.
    ''' </summary>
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
        mTimeOut -= 1
        ' A timeout of 0 still starts the timer, so the first tick takes the count to -1 and
        ' answers No after one second.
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
