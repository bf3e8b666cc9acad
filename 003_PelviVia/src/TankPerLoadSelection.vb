''' <summary>
''' Dialog for choosing tank A, tank B or both, coded 0, 1 and 2: the constructor preselects a radio
''' button from that code, and OK writes the checked choice back into TankSelected before closing,
''' while dragging the Title control moves the window.
''' </summary>
Public Class TankPerLoadSelection
    Public TankSelected As Integer
    Dim posX, posY As Integer
    Private drag As Boolean
    Private sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub
    Private sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Title.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - posY
            Me.Left = Windows.Forms.Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Title.MouseDown
        drag = True
        ' The cursor's offset from the form's corner at press, e.g. cursor X 500 with Left 300
        ' gives posX 200, so a later cursor X of 520 sets Left to 320.
        posX = Windows.Forms.Cursor.Position.X - Me.Left
        posY = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    ''' <summary>
    ''' A Tank value outside 0–2 leaves the radio buttons as the designer set them.
    ''' </summary>
    Sub New(Tank As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Select Case Tank
            Case 0
                rdTankA.Checked = True
            Case 1
                rdTankB.Checked = True
            Case 2
                rdBoth.Checked = True
        End Select
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If rdTankA.Checked Then TankSelected = 0
        If rdTankB.Checked Then TankSelected = 1
        If rdBoth.Checked Then TankSelected = 2
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel leaves TankSelected unchanged, which is 0 unless code sets it first.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
