' Settings page for lane-to-lane skipping that opens the standard, custom and global pages
' directly and gates the advanced page behind values read from the PLC over a serial link. The
' advanced check is a chain of asynchronous reads: each DataReceived result is stored, then
' AfterReadDone starts the next read in the order D09999, D16003, D16020, D16022. After the last
' value arrives, the user level and any entered password are checked, the connection is disposed
' and the advanced page is loaded. The header also supports minimize, maximize, exit and window
' dragging.
Imports OmronDriver131
Imports OmronDriver131.Common.EnumUtils
Imports OmronDriver131.Omron
Imports OmronDriver131.Common
#Disable Warning BC40008 ' Type or member is obsolete
Public Class pWalkSettings
#Enable Warning BC40008 ' Type or member is obsolete
    ''' <summary>
    ''' Shared by all reads and created only by InitializeOmron. It is disposed and set to Nothing
    ''' before leaving the page, so the next advanced attempt opens a fresh connection.
    ''' </summary>
    Private WithEvents mOmron As FINSHostLinkCom
    ''' <summary>
    ''' These four values stay -1 until their read returns; mUser at -1 makes the final step report
    ''' a disconnect instead of checking access.
    ''' </summary>
    Dim Master1Password As Integer
    Dim Master2Password As Integer
    Dim AdvancedLaneToLanePassword As Integer
    Dim mUser As Integer

    ''' <summary>
    ''' Resetting mUser to -1 means access cannot be decided from an earlier value unless D09999 is
    ''' read again.
    ''' </summary>
    Public Sub AlwaysRuneMe()
        Master1Password = -1
        Master2Password = -1
        AdvancedLaneToLanePassword = -1
        mUser = -1
    End Sub

#Region "Nagivations"
    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        Try
            ' When no connection was ever opened, mOmron is Nothing and Dispose throws; the empty
            ' Catch lets navigation go on.
            mOmron.Dispose()
            mOmron = Nothing
        Catch ex As Exception
        End Try

        mMain.LoadPage(mMain.States.Settings, Me)
    End Sub
    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        CloseBradatix()
    End Sub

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

    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, Header.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, Header.MouseMove
        If drag Then
            ' posX and posY hold the cursor's offset from the window at mouse-down. For example,
            ' cursor X 500 with Left 300 gives posX 200; moving the cursor to 520 sets Left to
            ' 320, keeping the grab point fixed.
            mMain.Top = System.Windows.Forms.Cursor.Position.Y - posY
            mMain.Left = System.Windows.Forms.Cursor.Position.X - posX

        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, Header.MouseDown
        drag = True
        posX = System.Windows.Forms.Cursor.Position.X - mMain.Left
        posY = System.Windows.Forms.Cursor.Position.Y - mMain.Top
    End Sub
#End Region

    Private Sub pWalkSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        HelpText()
    End Sub
    Private Sub HelpText()
        lblHelp.Text = "Standard Lane to Lane adjustments are for most centers but if you have walls between parts of your center then those lanes will need Super Advance Skipping." & vbCr & vbCr & "The Super Advance area is Password Protected no one needs to play in there."
    End Sub
    Private Sub lblStandardSkipping_LabelClicked() Handles lblStandardSkipping.LabelClicked
        mMain.LoadPage(mMain.States.StandardSkipping, Me)
    End Sub
    Private Sub lblCustomSkipping_LabelClicked() Handles lblCustomSkipping.LabelClicked
        doBalloon("READ HELP INSTRUCTIONS FIRST.  FAILURE TO FOLLOW INSTRUCTIONS WILL MAKE EXTRA WORK WHEN GOING BACK TO STANDARD SKIPPING!!", 10)
        mMain.LoadPage(mMain.States.CustomSkipping, Me)
    End Sub
    Private Sub lblGlobalSkippingAdjustments_LabelClicked() Handles lblGlobalSkippingAdjustments.LabelClicked
        mMain.LoadPage(mMain.States.GlobalLaneToLaneAdjustments, Me)
    End Sub
    Private Sub btnAdvancedAdjustments_LabelClicked() Handles btnAdvancedAdjustments.LabelClicked
        ' Only the first read of the chain starts here; the other three are issued from
        ' AfterReadDone as each result arrives.
        InitializeOmron()
        ReadUser()
        Application.DoEvents()
    End Sub
    '<=====================================Omron Stuff======================================>

    Private Sub InitializeOmron()
        ' Port settings are applied only when the connection is created, so later settings changes
        ' take effect only after KillOmron.
        If IsNothing(mOmron) Then
            mOmron = New OmronDriver131.Omron.FINSHostLinkCom
            mOmron.BaudRate = 115200
            ' A PortStatus other than 0 or 1 sets no framing in this method.
            Select Case My.Settings.PortStatus
                Case 0 ' 0 means Omron Mode 4
                    'Port is 7 data bits, even parity, 2 stop bits
                    mOmron.DataBits = 7
                    mOmron.Parity = IO.Ports.Parity.Even
                    mOmron.StopBits = IO.Ports.StopBits.Two
                Case 1  ' 1 means Omron Mode 8
                    'Port is 8 data bits, no parity, 1 stop bit
                    mOmron.DataBits = 8
                    mOmron.Parity = IO.Ports.Parity.None
                    mOmron.StopBits = IO.Ports.StopBits.One
            End Select
            mOmron.PortName = My.Settings.Comm
            mOmron.TreatDataAsHex = True            ' This MUST be sent in as true or the Omron conversion will fail
            ' In async mode ReadAny returns before data arrives, and the value is delivered
            ' through mOmron_DataReceived. That is why the reads are sequenced through events
            ' rather than in one method.
            mOmron.AsyncMode = True
            mOmron.SynchronizingObject = Me
        End If
    End Sub
    Private Sub ReadMaster1Password()
        Try
            ' An exception is swallowed without raising AfterReadDone, so a failed read ends the
            ' chain with no message from this method.
            mOmron.ReadAny("D16020", 1)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ReadMaster2Password()
        Try
            mOmron.ReadAny("D16022", 1)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ReadUser()
        Try
            mOmron.ReadAny("D09999", 1)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ReadAdvancedLaneToLanePassword()
        Try
            mOmron.ReadAny("D16003", 1)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' A communication error only shows a balloon; the pending chain does not continue.
    ''' </summary>
    Private Sub mOmron_ComError(sender As Object, e As PlcComErrorEventArgs) Handles mOmron.ComError
        doBalloon("Disconnected Check Connections", 3)
    End Sub

    Private Sub mOmron_DataReceived(sender As Object, e As PlcComEventArgs) Handles mOmron.DataReceived
        Select Case e.PlcAddress
            Case "D09999"
                ' The label is set through Invoke so the control is updated on the form's thread.
                Invoke(Sub()
                           lblUser.Text = GetUser(CInt(e.Values(0)))
                       End Sub)
                mUser = CInt(e.Values(0))
                RaiseEvent AfterReadDone("D09999")
            Case "D16003"
                AdvancedLaneToLanePassword = CInt(e.Values(0))
                RaiseEvent AfterReadDone("D16003")
            Case "D16020"
                Master1Password = CInt(e.Values(0))
                RaiseEvent AfterReadDone("D16020")
            Case "D16022"
                Master2Password = CInt(e.Values(0))
                RaiseEvent AfterReadDone("D16022")
        End Select
    End Sub
    ''' <summary>
    ''' A private event used as a continuation: each handled address triggers the read for the next
    ''' one.
    ''' </summary>
    Private Event AfterReadDone(Initial As String)
    Private Sub pWalkSettings_AfterReadDone(Initial As String) Handles Me.AfterReadDone
        Select Case Initial
            Case "D09999"
                ReadAdvancedLaneToLanePassword()
            Case "D16003"
                ReadMaster1Password()
            Case "D16020"
                ReadMaster2Password()
            Case "D16022"
                ' -1 means the user level was never read and is treated as disconnected. Level 6
                ' goes straight in, and every other level must enter a password.
                Select Case mUser
                    Case -1
                        doBalloon("Disconnected Check Connections", 3)
                        Exit Sub
                    ' Select Case takes the first match, so -1 never reaches this line. For
                    ' example, mUser 0 matches Is < 1 and 9 matches Is > 6; every level except 6
                    ' must enter a password.
                    Case 1, 2, 3, 4, 5, Is < 1, Is > 6
                        Dim PWresult As String = DoPassword("Enter Master Password")
                        ' An empty result is treated as a cancel and leaves silently, with no
                        ' error balloon.
                        If PWresult = "" Then Exit Sub
                        Dim Result As Integer
                        ' Any one of the three PLC values is accepted. For example, "1234" passes
                        ' if it equals Master2Password; "abc" fails TryParse and shows Invalid
                        ' Password.
                        If Not Integer.TryParse(PWresult, Result) OrElse (Not Result = Master1Password And Not Result = Master2Password And Not Result = AdvancedLaneToLanePassword) Then
                            doBalloon("Invalid Password", 4)
                            Exit Sub
                        End If
                    Case 6
                        '<===================Does Not Need to enter Password==============================>
                End Select
                ' The connection is released before the page changes, so the next advanced attempt
                ' runs InitializeOmron with mOmron Nothing.
                KillOmron()

                mMain.LoadPage(mMain.States.AdvancedLaneToLane, Me)
        End Select
    End Sub
    Private Sub KillOmron()
        mOmron.Dispose()
        mOmron = Nothing
    End Sub
End Class
