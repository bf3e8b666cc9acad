''' <summary>
''' Lets the user switch the serial port between 7, E, 2 and 8, N, 1 framing. Each button builds a
''' PLCTC from the saved port settings and starts a write. The AfterWriteDone handler then closes
''' that port, records the mode through Common.Set_AppCnn and shows a balloon.
''' </summary>
Public Class Blue
    Private WithEvents P As SwitchPortSettings.PLCTC

    ''' <summary>
    ''' Both values are read once when the form is created, so later changes to My.Settings are not
    ''' seen until the form is made again.
    ''' </summary>
    Private ComPort As Integer = CInt(My.Settings.Comm)
    Private PortStatus As Integer = My.Settings.PortStatus

    Private Sub btnStandard_Click(sender As Object, e As EventArgs) Handles btnStandard.Click
        P = New SwitchPortSettings.PLCTC(ComPort, PortStatus)
        P.WritePortSetting72E155200()
    End Sub

    Private Sub btnBlue_Click(sender As Object, e As EventArgs) Handles btnBlue.Click
        P = New SwitchPortSettings.PLCTC(ComPort, PortStatus)
        P.WritePortSetting81N155200()
    End Sub

    Private Sub P_AfterWriteDone(msg As String) Handles P.AfterWriteDone
        ' The port is closed and the object dropped before the result is handled, so the next
        ' click works on a fresh instance.
        P.ClosePort()
        P = Nothing
        ' A message other than "Blue" or "Standard" only closes the port.
        Select Case msg
            Case "Blue"
                Common.Set_AppCnn(1)
                Common.doBalloon("Serial Port For PLC And BRADATIX Set To 8, N, 1", 4)
                Exit Sub

            Case "Standard"
                Common.Set_AppCnn(0)
                Common.doBalloon("Serial Port For PLC And BRADATIX Set To 7, E, 2", 4)
        End Select
    End Sub

    Private Sub Blue_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblInfo.Text = $"Use this screen to set the PLC serial port and BRADATIX application to {vbCr}7, E, 2 Default Port settings{vbCr}8, N, 1 Bluetooth module settings{vbCr}{vbCr}USE ONLY A JALMERIA CONFIGURED BLUETOOTH MODULE"
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
