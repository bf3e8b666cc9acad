Namespace Global.SwitchPortSettings

    ''' <summary>
    ''' Sets the PLC's serial port for the Blue dialog: 7,E,2 (Standard) or 8,N,1 (Bluetooth
    ''' module), both at 115200. The frames are PelviVia.PLCTC's WritePortSettingStandard and
    ''' WritePortSettingBlue; AfterWriteDone reports "Standard" or "Blue" once the PLC has answered.
    ''' </summary>
    Public Class PLCTC

        Public Event AfterWriteDone(ByVal msg As String)

        Private WithEvents mPLC As Global.PelviVia.PLCTC
        Private mSetting As String = ""

        ''' <summary>
        ''' comPort is the COM port number; the link opens with the port settings PortStatus names.
        ''' </summary>
        Public Sub New(ByVal comPort As Integer, ByVal portStatus As Integer)
            mPLC = New Global.PelviVia.PLCTC("COM" & comPort.ToString, portStatus)
        End Sub

        Public Sub WritePortSetting72E155200()
            mSetting = "Standard"
            mPLC.WritePortSettingStandard(Global.PelviVia.PLCTC.MemoryType.DM, "", 0, Nothing)
        End Sub

        Public Sub WritePortSetting81N155200()
            mSetting = "Blue"
            mPLC.WritePortSettingBlue(Global.PelviVia.PLCTC.MemoryType.DM, "", 0, Nothing)
        End Sub

        Public Sub ClosePort()
            mPLC.ClosePort()
        End Sub

        Private Sub mPLC_AfterWriteDone(ByVal type As Global.PelviVia.PLCTC.MemoryType, ByVal Initial As String) Handles mPLC.AfterWriteDone
            RaiseEvent AfterWriteDone(mSetting)
        End Sub
    End Class

End Namespace
