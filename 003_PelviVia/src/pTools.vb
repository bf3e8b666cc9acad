' Serves as the tools page of the main window, handling the custom header's back, close, maximize,
' minimize and drag actions on the main form mMain. Its buttons either open a modal dialog or
' switch mMain to another page through LoadPage. It also holds a serial FINSHostLinkCom link to a
' PLC. InitializeOmron must build that link before ReadUser asks for one word at D09999. The reply
' comes back asynchronously in mOmron_DataReceived, which opens machine setup only when the word
' is not -1.
Imports System.IO.Ports
Imports Kjs.AppLife.Update
Imports OmronDriver131
Imports OmronDriver131.Common
Imports OmronDriver131.Omron
Public Class pTools
    ''' <summary>
    ''' Built lazily by InitializeOmron, and released and cleared when navigating back; its replies
    ''' and errors arrive through the handlers declared with Handles below.
    ''' </summary>
    Private WithEvents mOmron As FINSHostLinkCom
    ''' <summary>
    ''' A value of -1 means no valid user word has been read; each received reply resets it before
    ''' checking the address.
    ''' </summary>
    Private mUser As Integer = -1
    ''' <summary>
    ''' Together with posY, this holds the cursor's offset from the main window's top-left corner,
    ''' captured at mouse down.
    ''' </summary>
    Private posX As Integer
    Private posY As Integer
    Private drag As Boolean
    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        Try
            ' If no link was ever created, Dispose on Nothing throws and the empty Catch still
            ' lets navigation proceed; clearing the field lets InitializeOmron build a fresh link
            ' later.
            mOmron.Dispose()
            mOmron = Nothing
        Catch ex As Exception

        End Try
        mMain.LoadPage(mMain.States.StartPage, Me)
    End Sub
    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        Common.CloseBradatix()
    End Sub
    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        If (mMain.WindowState = FormWindowState.Maximized) Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub
    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Header.MouseUp, Me.MouseUp
        drag = False
    End Sub
    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Header.MouseMove, Me.MouseMove
        If drag Then
            ' Keeps the grab offset constant: with Left at 100 and the cursor at X 150, posX is
            ' 50, so moving the cursor to X 300 puts Left at 250.
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        Cursor = Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Header.MouseDown, Me.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub

    Private Sub btnDataMemories_LabelClicked() Handles btnDataMemories.LabelClicked
        Dim frmdm As New DataMemoryModifier
        ' Forms shown with ShowDialog are not disposed when closed, so the dialog is disposed
        ' explicitly here.
        frmdm.ShowDialog()
        frmdm.Dispose()
    End Sub
    Private Sub btnHR_LabelClicked() Handles btnHR.LabelClicked
        Dim frmHR As New HR_Modifier
        frmHR.ShowDialog()
        frmHR.Dispose()
    End Sub

    Private Sub btnProcuctCalculator_LabelClicked() Handles btnProcuctCalculator.LabelClicked
        mMain.LoadPage(mMain.States.ProductCalculator, Me)
    End Sub

    Private Sub btnVoltageCalibration_LabelClicked() Handles btnVoltageCalibration.LabelClicked
        mMain.LoadPage(mMain.States.VoltageCalibration, Me)
    End Sub

    Private Sub btnMotorSpeeds_LabelClicked() Handles btnMotorSpeeds.LabelClicked
        mMain.LoadPage(mMain.States.MotorSpeeds, Me)
    End Sub

    Private Sub btnPLCData_LabelClicked() Handles btnPLCData.LabelClicked
        mMain.LoadPage(mMain.States.PLCData, Me)
    End Sub

    Private Sub btnReadWriteAllPatterns_LabelClicked() Handles btnReadWriteAllPatterns.LabelClicked
        mMain.LoadPage(mMain.States.ReadWriteAllPatterns, Me)
    End Sub

    Private Sub btnMachineSetup_LabelClicked() Handles btnMachineSetup.LabelClicked
        mMain.LoadPage(mMain.States.MachineSetup, Me)
    End Sub

    Private Sub InitializeOmron()
        ' Repeated calls reuse the existing link and its port settings.
        If (IsNothing(mOmron)) Then
            mOmron = New FINSHostLinkCom
            mOmron.BaudRate = 115200
            ' A PortStatus of 0 selects 7 data bits, even parity and two stop bits, and 1 selects
            ' 8 data bits, no parity and one stop bit; any other value leaves the driver's own
            ' framing.
            Select Case My.Settings.PortStatus
                Case 0
                    mOmron.DataBits = 7
                    mOmron.Parity = Parity.Even
                    mOmron.StopBits = System.IO.Ports.StopBits.Two
                Case 1
                    mOmron.DataBits = 8
                    mOmron.Parity = Parity.None
                    mOmron.StopBits = StopBits.One
            End Select
            mOmron.PortName = My.Settings.Comm
            mOmron.TreatDataAsHex = True
            mOmron.AsyncMode = True
            mOmron.SynchronizingObject = Me 'this causes events to be fired on UI thread
        End If
    End Sub
    Private Sub ReadUser()
        Try
            ' In async mode this returns before the reply arrives, and the result is handled in
            ' mOmron_DataReceived or mOmron_ComError; if InitializeOmron has not run, the call on
            ' Nothing throws and is swallowed.
            mOmron.ReadAny("D09999", 1)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mOmron_ComError(sender As Object, e As PlcComErrorEventArgs) Handles mOmron.ComError
        doBalloon("Machine Setup Requires Live Connection", 3)
    End Sub

    Private Sub mOmron_DataReceived(sender As Object, e As PlcComEventArgs) Handles mOmron.DataReceived
        mUser = -1
        Select Case e.PlcAddress
            Case "D09999"
                mUser = CInt(e.Values(0))
                ' A read value of -1 is reported as no live connection, and any other value opens
                ' the machine setup page.
                If mUser = -1 Then
                    doBalloon("Machine Setup Requires Live Connection", 3)
                Else
                    mMain.LoadPage(mMain.States.MachineSetup, Me)
                End If
        End Select
    End Sub


    Private Sub btnCheckForUpdates_LabelClicked() Handles btnCheckForUpdates.LabelClicked
        UpdateController1.UpdateInteractive(Me)
    End Sub

    Private Sub btnChangePIN_LabelClicked() Handles btnChangePIN.LabelClicked
        Dim frmCP As New ChangePin
        frmCP.ShowDialog()
        frmCP.Dispose()
    End Sub

    Private Sub btnClothSettings_LabelClicked() Handles btnClothSettings.LabelClicked
        Dim frmClothSettings As New ClothSettings
        frmClothSettings.ShowDialog()
        frmClothSettings.Dispose()
    End Sub

    Private Sub btnProductCalculatorOnline_LabelClicked() Handles btnProductCalculatorOnline.LabelClicked
        Try
            ' If the default browser cannot be launched, a balloon reports it instead of letting
            ' the exception escape the click handler.
            System.Diagnostics.Process.Start("http://www.vendor.example/productcalculator")
        Catch ex As Exception
            doBalloon("Unable to open the web browser", 3)
        End Try
    End Sub
End Class
