''' <summary>
''' Tile page for the history views; its header moves, sizes or closes mMain.
''' </summary>
Public Class pHistoryMonitor

    'variables to hold the mouse location, these are used to drag the form without a titlebar
    Private posX As Integer
    Private posY As Integer
    Private drag As Boolean

#Region "Header"
    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        mMain.LoadPage(mMain.States.Settings, Me)
    End Sub

    Private Sub CloseBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Header.ExitRequest
        Common.CloseBradatix()
    End Sub

    Private Sub MaxBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Header.MaximizeRequest
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    'mouse up event handler stops the movement of the form
    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Header.MouseUp, Me.MouseUp
        drag = False
    End Sub


    'mouse move event handler moves the form according to where the mouse is
    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Header.MouseMove, Me.MouseMove
        'If we set drag to true then move form
        If drag = True Then
            ' Set new top and left coordinates for the form. This is done by using the Position data of the mouse
            '(from Cursor class) and offsetting it by the global posX and posY variables, which
            ' give the correct offset within the form, for cursor position at mousedown, to be used to reposition the form
            mMain.Top = Cursor.Position.Y - posY
            ' Screen coordinates from Cursor are used rather than e.Location, because e is
            ' relative to the header or the page, whichever raised the event.
            mMain.Left = Cursor.Position.X - posX
        End If

        ' reset the cursor to ARROW when moving out of Draggable area
        Me.Cursor = Cursors.Default

    End Sub

    'mouse down event handler captures the location of the mouse to the point of 0,0 in the form
    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Header.MouseDown, Me.MouseDown
        ' Pressing on the page body as well as on the header starts a drag.
        drag = True
        ' Offset of the cursor from the main window's top-left corner, in screen coordinates; for
        ' example, a cursor at 500,300 with the window at 400,250 gives posX 100 and posY 50.
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub
#End Region

    Private Sub lblMachineErrors_LabelClicked() Handles lblMachineErrors.LabelClicked
        mMain.LoadPage(mMain.States.MachineErrors, Me)
    End Sub

    ''' <summary>
    ''' This tile and lblRunTime are hidden in the designer, so these handlers run only once the
    ''' tiles are shown.
    ''' </summary>
    Private Sub lblOilValveTime_LabelClicked() Handles lblOilValveTime.LabelClicked
        mMain.LoadPage(mMain.States.OilValveTime, Me)
    End Sub

    Private Sub lblBatteryUsage_LabelClicked() Handles lblBatteryUsage.LabelClicked
        mMain.LoadPage(mMain.States.BatteryUsage, Me)
    End Sub

    Private Sub lblRunTime_LabelClicked() Handles lblRunTime.LabelClicked
        mMain.LoadPage(mMain.States.RunTimeHistory, Me)
    End Sub

    Private Sub lblLanesMilesHours_LabelClicked() Handles lblLanesMilesHours.LabelClicked
        mMain.LoadPage(mMain.States.LanesMilesHours, Me)
    End Sub

    Private Sub lblOperatingHistory_LabelClicked() Handles lblOperatingHistory.LabelClicked
        mMain.LoadPage(mMain.States.OperatingHistory, Me)
    End Sub
End Class
