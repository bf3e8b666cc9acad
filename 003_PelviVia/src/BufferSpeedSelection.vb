''' <summary>
''' Dialog for choosing one of four buffer speed levels, with the radio button for the level passed
''' to the constructor pre-checked. The caller reads BufferSpeedSelected after the form closes: OK
''' stores the checked level and Cancel restores the original one. On load, each radio label shows
''' its RPM from application settings.
''' </summary>
Public Class BufferSpeedSelection
    ''' <summary>
    ''' A constructor value outside 1 to 4 checks no button and leaves this at 0, so OK also gives 0
    ''' unless the user picks a level.
    ''' </summary>
    Public BufferSpeedSelected As Integer
    Private mBufferSpeed As Integer

    Sub New(ByVal BufferSpeed As Integer)
        InitializeComponent()
        mBufferSpeed = BufferSpeed
        Select Case BufferSpeed
            Case 1
                rd1.Checked = True
                BufferSpeedSelected = 1
            Case 2
                rd2.Checked = True
                BufferSpeedSelected = 2
            Case 3
                rd3.Checked = True
                BufferSpeedSelected = 3
            Case 4
                rd4.Checked = True
                BufferSpeedSelected = 4
        End Select
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If rd1.Checked Then
            BufferSpeedSelected = 1
        ElseIf rd2.Checked Then
            BufferSpeedSelected = 2
        ElseIf rd3.Checked Then
            BufferSpeedSelected = 3
        ElseIf rd4.Checked Then
            BufferSpeedSelected = 4
        End If

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' This returns the level passed in, so for an out-of-range input such as 7, Cancel hands
        ' back 7 rather than 0.
        BufferSpeedSelected = mBufferSpeed
        Me.Close()
    End Sub

    Private Sub BufferSpeedSelection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rd1.Text = "1 = " & My.Settings.BufferSpeed1 & " RPM"
        rd2.Text = "2 = " & My.Settings.BufferSpeed2 & " RPM"
        rd3.Text = "3 = " & My.Settings.BufferSpeed3 & " RPM"
        rd4.Text = "4 = " & My.Settings.BufferSpeed4 & " RPM"

    End Sub
End Class
