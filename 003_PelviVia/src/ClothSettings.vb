Option Explicit On
Imports System.Threading
Imports OmronDriver131.Omron
Imports OmronDriver131.Common


Public Class ClothSettings

    'Declare the delegate
    Private Delegate Sub AfterWriteDoneEventHandler()
    'Declare an event variable based on that delegate name
    Private Event AfterWriteDone As AfterWriteDoneEventHandler
    Private PortName As String

    Private mRead As Boolean    'variable used later on to know what we are doing read or write
    Private PortStatus As Integer = My.Settings.PortStatus

    Private Enum WhatSetting
        K2
        K3
    End Enum

    Private mMachine As Machine = GetMachine(My.Settings.MT)   'creates a PLC object of generic machine type based off the config
    Private machineIndex As Integer = My.Settings.MT    'creates an index number so we can pull just the dan number from the view i am on
    Private mModel As MachineAndModel
    Private IsSpotOn As Boolean = False

    Private setting As Integer
    Private posX As Integer       'pos where mouse was clicked on x access and y access (think +x and -y of cartesian cordinates)
    Private posY As Integer
    Private drag As Boolean       'are you moving the mouse

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Title.MouseMove
        If drag = True Then   'if you want to drag
            Me.Top = Cursor.Position.Y - posY   'move by the difference of the clicked spot and orginal position
            Me.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Title.MouseDown
        drag = True      'start the action of dragging is true
        posX = Cursor.Position.X - Me.Left     'record the current cursor pos in x for drageg
        posY = Cursor.Position.Y - Me.Top      'record the current cursor pos in y for drageg
    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles CloseBox.Click
        KillOmron()     'close the port
        Me.Close()      'close the form
    End Sub

    Private Sub ClothSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mOmron.PortName = My.Settings.Comm     'set to the configured comm port instead of the default when the form comes up
        Select Case My.Settings.PortStatus
            Case 0
                mOmron.DataBits = 7
                mOmron.Parity = System.IO.Ports.Parity.Even
                mOmron.StopBits = System.IO.Ports.StopBits.Two
            Case 1
                mOmron.DataBits = 8
                mOmron.Parity = System.IO.Ports.Parity.None
                mOmron.StopBits = System.IO.Ports.StopBits.One
        End Select
        lblInfo.Text = "Choose which Kloth you have. This will Set your machine To the correct Default numbers." &
                        "Fine tuning the default value for Number of lanes on Kloth will still need done for each center that has the adjustment available." & vbCr &
                       vbCr & "Caution! Using K3 defaults for K2 Kloth could cause stripping problems due to Not unwinding enough Kloth. "

        mMachine = GetMachine(My.Settings.MT)   'creates a PLC object of generic machine type based off the config
        mModel = CType(My.Settings.MT, MachineAndModel)
        DisplayMachineName()
    End Sub

    Private Sub DisplayMachineName()
        lblMachine.Text = EnumToMachineAndModelString(CType(machineIndex, MachineAndModel))    'set what lbl txt says lblscreen.txt = what it says
    End Sub

    Private Sub TurnOn2808()
        Select Case mModel
            Case MachineAndModel.WalkerF15, MachineAndModel.WalkerF15A, MachineAndModel.WalkerF15C, MachineAndModel.FLEXF15C
                mOmron.WriteData("H28.08", "0")    'turn off spot lights
                IsSpotOn = False
            Case Else
                mOmron.WriteData("H28.08", "1")    'turn on spot lights
                IsSpotOn = True
        End Select
    End Sub

    Private Sub btnSetK2_Click(sender As Object, e As EventArgs) Handles btnSetK2.Click
        setting = WhatSetting.K2

        Dim tempstring As String 'added to save typing for registers

        mOmron.WriteData("H28.11", "1")   '''' sets K2 ON
        Thread.Sleep(150)   ''DO NOT CHANGE THSES IS IMPORTANT VALUE FOR WRITE SPEED TO OMRON LEAVE UNTIL TESTED ON LEFT AND RIGHT ONE GEAR BOX MODELS TO ALLOW SUFFFICENT TIME INDEPENT OF HARD THREAD SLEEP
        mOmron.WriteData("H28.12", "0")   ''' Sets K3 Off
        Thread.Sleep(150)

        Select Case mModel
            Case MachineAndModel.WalkerF14, MachineAndModel.WalkerF15, MachineAndModel.WalkerF15A, MachineAndModel.WalkerF15C, MachineAndModel.FLEXF14, MachineAndModel.FLEXF15, MachineAndModel.FLEXF15A, MachineAndModel.FLEXF15C
                tempstring = "D23031"
                mOmron.WriteData(tempstring, "8")
                Thread.Sleep(150)
                tempstring = "D23030"
                mOmron.WriteData(tempstring, "40")
                Thread.Sleep(150)
                tempstring = "D23035"
                mOmron.WriteData(tempstring, "380")
                Thread.Sleep(150)
                tempstring = "D23034"
                mOmron.WriteData(tempstring, "4")
            Case Else 'has LK16 and OK16 and Ok
                Thread.Sleep(150)
                If IsSpotOn = False Then 'Lk16 or OK16
                    tempstring = "D23031"
                    mOmron.WriteData(tempstring, "8")
                    Thread.Sleep(150)
                    tempstring = "D23030"
                    mOmron.WriteData(tempstring, "40")
                    Thread.Sleep(150)
                    tempstring = "D23035"
                    mOmron.WriteData(tempstring, "380")
                    Thread.Sleep(150)
                    tempstring = "D23034"
                    mOmron.WriteData(tempstring, "4")
                Else ''Ok
                    tempstring = "D23031"
                    mOmron.WriteData(tempstring, "8")
                    Thread.Sleep(150)
                    tempstring = "D23030"
                    mOmron.WriteData(tempstring, "40")
                    Thread.Sleep(150)
                    tempstring = "D23035"
                    mOmron.WriteData(tempstring, "500")
                    Thread.Sleep(150)
                    tempstring = "D23034"
                    mOmron.WriteData(tempstring, "4")
                End If
        End Select

        'Raises the event for the sub tied to it
        RaiseEvent AfterWriteDone()
    End Sub

    Private Sub btnSetK3_Click(sender As Object, e As EventArgs) Handles btnSetK3.Click
        setting = WhatSetting.K3

        Dim tempstring As String 'added to save typing for registers

        mOmron.WriteData("H28.12", "1")   '''' sets K3 ON
        Thread.Sleep(150)   ''DO NOT CHANGE THSES IS IMPORTANT VALUE FOR WRITE SPEED TO OMRON LEAVE UNTIL TESTED ON LEFT AND RIGHT ONE GEAR BOX MODELS TO ALLOW SUFFFICENT TIME INDEPENT OF HARD THREAD SLEEP
        mOmron.WriteData("H28.11", "0")   ''' Sets K2 Off
        Thread.Sleep(150)

        Select Case mModel
            Case MachineAndModel.WalkerF14, MachineAndModel.WalkerF15, MachineAndModel.WalkerF15A, MachineAndModel.WalkerF15C, MachineAndModel.FLEXF14, MachineAndModel.FLEXF15, MachineAndModel.FLEXF15A, MachineAndModel.FLEXF15C
                tempstring = "D23031"
                mOmron.WriteData(tempstring, "7")
                Thread.Sleep(150)
                tempstring = "D23030"
                mOmron.WriteData(tempstring, "47")
                Thread.Sleep(150)
                tempstring = "D23035"
                mOmron.WriteData(tempstring, "570")
                Thread.Sleep(150)
                tempstring = "D23034"
                mOmron.WriteData(tempstring, "4")
            Case Else 'has LK16 and OK16 and Ok
                Thread.Sleep(150)
                If IsSpotOn = False Then 'Lk16 or OK16
                    tempstring = "D23031"
                    mOmron.WriteData(tempstring, "7")
                    Thread.Sleep(150)
                    tempstring = "D23030"
                    mOmron.WriteData(tempstring, "47")
                    Thread.Sleep(150)
                    tempstring = "D23035"
                    mOmron.WriteData(tempstring, "570")
                    Thread.Sleep(150)
                    tempstring = "D23034"
                    mOmron.WriteData(tempstring, "4")
                Else ''Ok
                    tempstring = "D23031"
                    mOmron.WriteData(tempstring, "7")
                    Thread.Sleep(150)
                    tempstring = "D23030"
                    mOmron.WriteData(tempstring, "47")
                    Thread.Sleep(150)
                    tempstring = "D23035"
                    mOmron.WriteData(tempstring, "725")
                    Thread.Sleep(150)
                    tempstring = "D23034"
                    mOmron.WriteData(tempstring, "4")
                End If
        End Select

        'Raises the event for the sub tied to it
        RaiseEvent AfterWriteDone()
    End Sub

    Private Sub ReadAndDisplayData()
        mOmron.ReadAny("H28.11")
        Thread.Sleep(150)
        mOmron.ReadAny("D23031")
        Thread.Sleep(150)
        mOmron.ReadAny("D23030")
        Thread.Sleep(150)
        mOmron.ReadAny("D23035")
        Thread.Sleep(150)
        mOmron.ReadAny("D23034")
    End Sub

    Private Sub btnead_Click(sender As Object, e As EventArgs) Handles btnead.Click
        ReadAndDisplayData()    'read registers and display values
    End Sub

    Private Sub mOmron_DataReceived(ByVal sender As System.Object, ByVal e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        Select Case e.PlcAddress    'case select setup instead of nested if elseif elseif
            Case "H28.11"           'if plc address value is H28.11 then we want to use that data for what to do
                Select Case CInt(e.Values(0))   'what is value in plc address H28.11
                    Case 0 'Kloth is K3
                        Invoke(Sub()
                                   lblCurrentSetting.Text = "K3 Kloth Currently set."
                               End Sub)
                    Case 1 'Kloth is K2
                        Invoke(Sub()
                                   lblCurrentSetting.Text = "K2 Kloth Currently set."
                               End Sub)
                End Select

            Case "D23031"
                lblResultUnwindTine.Text = "Unwind Time: " & CInt(e.Values(0))
            Case "D23030"
                lblNumberOfLanesToAdvanve.Text = "Advance Unwind Time: " & CInt(e.Values(0))
            Case "D23035"
                lblDefaultNumberOfLanes.Text = "Default number of lanes: " & CInt(e.Values(0))
            Case "D23034"
                lblinput10OverTravelTime.Text = "Input 10 over travel time: " & CInt(e.Values(0))
        End Select
    End Sub

    Private Sub KillOmron()
        If IsNothing(mOmron) = False Then
            mOmron.Dispose()    'close the port
        End If
        mOmron = Nothing        'let the port go out of memory
    End Sub

    Private Sub ClothSettings_AfterWriteDone() Handles Me.AfterWriteDone

        'Call the Read data back from machine function
        ReadAndDisplayData()

    End Sub
End Class
