''' <summary>
''' A dialog for choosing a tank mode for all loads in one direction, with the constructor's
''' direction setting the title. Dragging the Title control moves the window: mouse-down saves the
''' cursor's offset from the form, mouse-move repositions while drag is set, and mouse-up clears it.
''' Callers read TankSelected after the form closes.
''' </summary>
Public Class TankPerAllLoadSelection
    ''' <summary>
    ''' -1 means cancelled or no choice; OK sets 0 to 4 from the checked radio button.
    ''' </summary>
    Public TankSelected As Integer = -1
    Private mDirection As MachineFunctions.Direction
    Private posX, posY As Integer
    Private drag As Boolean
    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Title.MouseMove
        If drag = True Then
            Me.Top = MousePosition.Y - posY
            Me.Left = MousePosition.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Title.MouseDown
        drag = True
        ' Keeps the cursor's offset from the form's corner during the drag, e.g. cursor X 500 with
        ' Left 300 gives posX 200.
        posX = MousePosition.X - Me.Left
        posY = MousePosition.Y - Me.Top
    End Sub

    Public Sub New(gDirection As MachineFunctions.Direction)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mDirection = gDirection
        ' Any direction other than forward gets the reverse title.
        If mDirection = MachineFunctions.Direction.forward Then
            Title.Text = "Tank Selection All Forward Loads"
        Else
            Title.Text = "Tank Selection All Reverse Loads"
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' If no radio button is checked, TankSelected keeps its previous value, initially -1.
        If rdTankA.Checked = True Then
            TankSelected = 0
        End If
        If rdTankB.Checked = True Then
            TankSelected = 1
        End If
        If rdBoth.Checked = True Then
            TankSelected = 2
        End If
        If rdAlternatingAFirst.Checked = True Then
            TankSelected = 3
        End If
        If rdAlternatingBFirst.Checked = True Then
            TankSelected = 4
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        TankSelected = -1
        Me.Close()
    End Sub
End Class
