' Provides the lane-to-lane skip pattern editing page, hosted inside the main form mMain, along
' with its window chrome, a controller communication object and a three-page help panel. On load
' it ensures the two pattern folders exist, resolves the machine and model from settings, fills
' the help text, prepares the communication object and builds the left-to-right and right-to-left
' grids. mOmron is created lazily and is disposed again when the user navigates back, so each
' visit to the page starts with a fresh instance. The header mouse handlers share drag, posX and
' posY and rely on the order down, move, up to let the header drag the whole main form.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports OmronDriver131.Common
Imports System.IO
Imports LANTEVIO.SBS.RollerFlexFile
Imports OmronDriver131.Omron

Partial Public Class pStandardSkipping
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Holds the communication object; it is Nothing until InitializeOmron creates it and again
    ''' after KillOmron runs.
    ''' </summary>
    Private WithEvents mOmron As FINSHostLinkCom


#Region "Events"


    ''' <summary>
    ''' Disposes the communication object and clears the field, so the next InitializeOmron call
    ''' builds a new one instead of reusing a disposed instance.
    ''' </summary>
    Private Sub KillOmron()

        mOmron.Dispose()
        mOmron = Nothing

    End Sub

    Private Sub Header_BackRequest(ByVal sender As Object,
                                   ByVal e As EventArgs) Handles Header.BackRequest

        ' The object is released before the page change so it does not stay open while another
        ' page is shown.
        KillOmron()

        mMain.LoadPage(mMain.States.WalkSettings, Me)

    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest

        CloseBradatix()

    End Sub
    ''' <summary>
    ''' Toggles the main form between maximized and normal; from minimized it goes to maximized.
    ''' </summary>
    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub
    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Ends a drag on mouse release over either the control or its header.
    ''' </summary>
    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp, Header.MouseUp
        drag = False
    End Sub
    ''' <summary>
    ''' Only while drag is set does the form follow the cursor, keeping the grab offset recorded on
    ''' mouse down. Example: with Left at 100 and the cursor at 150, posX is 50; moving the cursor
    ''' to 300 sets Left to 250.
    ''' </summary>
    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove, Header.MouseMove
        If drag Then
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown, Header.MouseDown
        drag = True
        ' Stores the cursor's offset from the form's top-left corner in screen coordinates, which
        ' the move handler subtracts.
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub
#End Region

    Public Sub AlwaysRunMe()
    End Sub


    ''' <summary>
    ''' Only the first call configures the object; later calls leave an existing instance untouched.
    ''' </summary>
    Private Sub InitializeOmron()
        If IsNothing(mOmron) Then
            mOmron = New FINSHostLinkCom
            mOmron.BaudRate = 115200
            ' The 0 case sets 7 data bits, even parity and two stop bits, and the 1 case sets 8,
            ' none and one; any other value keeps the object's own defaults for these three
            ' settings, while the baud rate is set in every case.
            Select Case My.Settings.PortStatus
                Case 0 'Serial
                    mOmron.DataBits = 7
                    mOmron.Parity = IO.Ports.Parity.Even
                    mOmron.StopBits = IO.Ports.StopBits.Two
                Case 1 'Ethernet
                    mOmron.DataBits = 8
                    mOmron.Parity = IO.Ports.Parity.None
                    mOmron.StopBits = IO.Ports.StopBits.One
            End Select
            mOmron.PortName = My.Settings.Comm
            mOmron.TreatDataAsHex = True
            mOmron.AsyncMode = True
            ' SynchronizingObject is set to this control, which lets asynchronous results be
            ' marshalled onto the UI thread.
            mOmron.SynchronizingObject = Me
        End If

    End Sub

    Private Sub pStandardSkipping_Load(ByVal sender As Object,
                                       ByVal e As EventArgs) Handles MyBase.Load

        ' Each pattern folder is created only when it is missing, so repeated loads keep existing
        ' saved files.
        If IO.Directory.Exists(AppPath() & "LaneToLaneLR") = False Then
            IO.Directory.CreateDirectory(AppPath() & "LaneToLaneLR")
        End If

        If IO.Directory.Exists(AppPath() & "LaneToLaneRL") = False Then
            IO.Directory.CreateDirectory(AppPath() & "LaneToLaneRL")
        End If

        ' Both the machine and the model are derived from the same MT setting, converted to an
        ' integer.
        mMachine = MachineFunctions.GetMachine(CInt(My.Settings.MT))
        mModel = CType(CInt(My.Settings.MT), MachineFunctions.MachineAndModel)

        HelpText()

        ' The communication object is prepared before the grids are built.
        InitializeOmron()
        SetLeftToRightGrid()
        SetRightToLeftGrid()

    End Sub

    ''' <summary>
    ''' Each menu shows black text while its drop-down is open and returns to white when it closes.
    ''' </summary>
    Private Sub mnuFile_DropDownClosed(sender As Object, e As EventArgs) Handles mnuFile.DropDownClosed
        mnuFile.ForeColor = Color.White
    End Sub

    Private Sub mnuFile_DropDownOpened(sender As Object, e As EventArgs) Handles mnuFile.DropDownOpened
        mnuFile.ForeColor = Color.Black
    End Sub

    Private Sub mnuRead_DropDownClosed(sender As Object, e As EventArgs) Handles mnuRead.DropDownClosed
        mnuRead.ForeColor = Color.White
    End Sub

    Private Sub mnuRead_DropDownOpened(sender As Object, e As EventArgs) Handles mnuRead.DropDownOpened
        mnuRead.ForeColor = Color.Black
    End Sub

    Private Sub mnuSend_DropDownClosed(sender As Object, e As EventArgs) Handles mnuSend.DropDownClosed
        mnuSend.ForeColor = Color.White
    End Sub

    Private Sub mnuSend_DropDownOpened(sender As Object, e As EventArgs) Handles mnuSend.DropDownOpened
        mnuSend.ForeColor = Color.Black
    End Sub
    Private Sub PlusMinusButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnPlus1.MouseEnter, btnMinus1.MouseEnter, btnPlus10.MouseEnter, btnMinus10.MouseEnter, btnLeftToRight.MouseEnter, btnRightToLeft.MouseEnter, btnHelp.MouseEnter, btnCloseHelp.MouseEnter
        ' The cast assumes every control listed in Handles is a LabelControl; adding any other
        ' control type to the list would make the cast throw.
        Dim ctl As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        ' The font grows to size 20 on hover, and the leave handler restores it to 16.
        ctl.Font = HoverFont(ctl.Font.FontFamily, 20)
    End Sub

    Private Sub PlusMinusButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnPlus1.MouseLeave, btnMinus1.MouseLeave, btnPlus10.MouseLeave, btnMinus10.MouseLeave, btnLeftToRight.MouseLeave, btnRightToLeft.MouseLeave, btnHelp.MouseLeave, btnCloseHelp.MouseLeave
        Dim ctl As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        ctl.Font = HoverFont(ctl.Font.FontFamily, 16)
    End Sub

    ''' <summary>
    ''' Fills the three help labels, one per help tab page; vbCr pairs separate the paragraphs.
    ''' </summary>
    Private Sub HelpText()

        lblHelp1.Text = "First choose a direction by pressing either [Left To Right] or [Right To  Left]. The direction you have chosen  will turn yellow." & vbCr & vbCr &
                        "Read values into the grid or Open a previously Saved Skip Pattern" & vbCr &
                        "Press on a step and it will change color to show it is enabled to be adjusted." & " " & vbCr & vbCr &
                        "Use the buttons at the bottom to increase or decrease the value. In most cases the STOP ON APPROACH value will never need to be changed but the others will." & vbCr & vbCr &
                        "Use your [Next] and [Previous] buttons to advance lanes or back up lanes." & vbCr & vbCr &
                        "When done making edits, save the edits to a file.  The default folders are LaneToLaneLR and LaneToLaneRL inside this applications folder"

        lblHelp2.Text = "There are 4 steps used for each lane to guide the machine across the center, 1, 2, 7 & 8. steps 3 thru 6 are used for SUPER ADVANCE." & vbCr & vbCr &
                        "STEP #1 is used to stop the machine on the approach after it has exited the lane." & vbCr & vbCr &
                        "STEP #2 is used to turn 90 degrees away from the lane." & vbCr & vbCr &
                        "STEP #7 is used to travel to the next lane. Step #7 is also the step that is adjusted by the Whiskers." & vbCr & vbCr &
                        "STEP #8 is used to turn 90 degrees to face the lane."
        lblHelp3.Text = "Steps 2, 7 & 8 will be the ones that need the most attention. As the machine gets older its turning adjustments may need to be adjusted to make up for mechanical wear." & vbCr & vbCr &
                        "Step #2 should always be adjusted so the machine does not drift closer to the foul line." & vbCr & vbCr &
                        "Step #7 & 8 should be adjusted to enter the lane as perfectly as possible."

    End Sub

    Private Sub btnHelpBack_Click(sender As Object, e As EventArgs) Handles btnHelpBack.Click

        ' Index 0 is the first page, so Back does nothing there.
        If Tab.SelectedIndex <> 0 Then
            Tab.SelectedIndex -= 1
        End If

    End Sub

    Private Sub btnHelpNext_Click(sender As Object, e As EventArgs) Handles btnHelpNext.Click

        ' Index 2 is the last of the three pages, so Next stops there.
        If Tab.SelectedIndex <> 2 Then
            Tab.SelectedIndex += 1
        End If

    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        Tab.SelectedIndex = 0
        ' Width 604 reveals the panel and the close handler hides it again by setting width 0, so
        ' the panel is never removed, only collapsed; opening it always starts at the first page.
        pnHelp.Width = 604
        pnHelp.BringToFront()
    End Sub


    Private Sub btnCloseHelp_Click(sender As Object, e As EventArgs) Handles btnCloseHelp.Click

        pnHelp.Width = 0

    End Sub


End Class
