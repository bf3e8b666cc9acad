''' <summary>
''' Dialog that explains the Bluetooth options and closes on any of its three buttons. The choice is
''' left in the public BlueAction field for the caller to read after the form closes.
''' </summary>
Public Class BluetoothQuestion
    ''' <summary>
    ''' 0 comes from btnClose, 1 from btnYes and 2 from btnNo. A new form closed any other way keeps
    ''' the initial 0, since nothing else sets it.
    ''' </summary>
    Public BlueAction As Integer = 0
    Private Sub BluetoothQuestion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblInfo.Text = $"If your lane machine came factory installed with a JALMERIA Bluetooth Module{vbCr}Click: MY MACHINE CAME WITH BLUETOOTH{vbCr}The next screen will set your BRADATIX to use the module{vbCr}{vbCr}If you purchased a JALMERIA Bluetooth Module separately{vbCr}Click: I PURCHASED BLUETOOTH SEPARATELY{vbCr}The next screen will set your lane machine and BRADATIX to use a JALMERIA Bluetooth Module{vbCr}YOU MUST HAVE YOUR CABLE CONNECTED TO USE THIS OPTION{vbCr}{vbCr}Click CANCEL if you do not have a JALMERIA Bluetooth Module"
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        BlueAction = 0
        Me.Close()
    End Sub

    Private Sub btnYes_Click(sender As Object, e As EventArgs) Handles btnYes.Click
        BlueAction = 1
        Me.Close()
    End Sub

    Private Sub btnNo_Click(sender As Object, e As EventArgs) Handles btnNo.Click
        BlueAction = 2
        Me.Close()
    End Sub
End Class
