''' <summary>
''' Lets the user switch BRADATIX between two serial framings: each button passes a mode number to
''' Set_AppCnn, then shows a balloon naming the framing, 1 for 8, N, 1 and 0 for 7, E, 2.
''' </summary>
Public Class SetAppCnn
    Private Sub btnBlue_Click(sender As Object, e As EventArgs) Handles btnBlue.Click
        Call Set_AppCnn(1)
        Call doBalloon("Serial Port For BRADATIX Set To 8, N, 1 Bluetooth setting", 4)
    End Sub

    Private Sub btnStandard_Click(sender As Object, e As EventArgs) Handles btnStandard.Click
        Call Set_AppCnn(0)
        Call doBalloon("Serial Port For BRADATIX Set To 7, E, 2 Default setting", 4)
    End Sub

    Private Sub SetAppCnn_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Chr(13) carriage returns split the text into lines; the doubled one leaves a blank line
        ' before the final instruction.
        lblInfo.Text = "Use this screen to set BRADATIX ONLY to be able to use a JALMERIA Bluetooth Module" & Chr(13) & _
                       "Default =  Port settings 7, E, 2 WILL NOT WORK WITH BLUETOOTH" & Chr(13) & _
                        "Blue = Bluetooth module settings 8, N, 1 WILL WORK WITH BLUETOOTH" & Chr(13) & Chr(13) & _
                        "CLICK BLUE IF YOUR LANE MACHINE CAME FACTORY INSTALLED WITH A JALMERIA BLUETOOTH MODULE"

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Closing only dismisses the form and reverts no chosen setting.
        Me.Close()
    End Sub
End Class
