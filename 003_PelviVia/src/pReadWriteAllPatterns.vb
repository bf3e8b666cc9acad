' Copies the stored patterns of all 30 slots between the PLC and a single XML file over an Omron
' FINS Host Link serial connection. A read starts at slot 1 and walks a fixed list of DM blocks
' for that slot. Each DataReceived reply stores its words in that slot's column of the shared
' DataSet and raises AfterReadDone to request the next block; after a slot's last block,
' GotPattern moves on to the next slot, and after slot 30 the grid is shown and the user may save.
' A write walks the same block list from the loaded DataSet, with AfterWriteDone chaining block to
' block and PatternsSent moving from slot to slot. Both directions rely on mSlot, mRow and the
' slot-shifted address fields staying untouched until the transfer ends, and both begin with a
' short blocking version check.
Imports OmronDriver.Omron
Imports OmronDriver.Common
Imports System.ComponentModel
Public Class pReadWriteAllPatterns

#Region "Member Variables"
    ''' <summary>
    ''' Offset of the cursor from the main window's top-left corner in screen coordinates, taken on
    ''' mouse-down so that dragging keeps that offset.
    ''' </summary>
    Dim posX, posY As Integer
    ''' <summary>
    ''' True between a mouse-down and a mouse-up on the header or the page; while it is set, mouse
    ''' moves drag the main window.
    ''' </summary>
    Dim drag As Boolean
#End Region

    ''' <summary>
    ''' Disposes the serial driver and clears the field so the next InitializeDriver call builds a
    ''' new one; mOmron must be set when this is called.
    ''' </summary>
    Private Sub KillOmron()
        mOmron.Dispose()
        mOmron = Nothing
    End Sub


    Private Sub Header_BackRequest() Handles Header.BackRequest
        ' The driver is released before leaving so the serial port is not held by a page that is
        ' no longer shown.
        Me.KillOmron()
        mMain.LoadPage(mMain.States.Tools, Me)
    End Sub

    Private Sub CloseBox_Click() Handles Header.ExitRequest
        CloseBradatix()

    End Sub

    Private Sub MaxBox_Click() Handles Header.MaximizeRequest
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click() Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyClass.MouseUp, Header.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Keeps the offset taken on mouse-down: a cursor at (500, 300) with posX = 120 and posY = 10
    ''' puts the window at Left 380, Top 290.
    ''' </summary>
    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles MyClass.MouseMove, Header.MouseMove
        If drag Then
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles MyClass.MouseDown, Header.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub


    ''' <summary>
    ''' Serial FINS driver, declared WithEvents so its replies reach mOmron_DataReceived; it is
    ''' created in InitializeDriver and disposed in KillOmron.
    ''' </summary>
    Private WithEvents mOmron As FINSHostLinkCom
    ''' <summary>
    ''' Table "Data" holds one column per slot (Slot1 to Slot30) and one row per PLC word, in the
    ''' fixed block order that reading and writing share.
    ''' </summary>
    Dim ds As DataSet = Nothing
    ''' <summary>
    ''' Slot (1 to 30) being read or written; the block address fields are recomputed from it.
    ''' </summary>
    Dim mSlot As Integer = 1
    ''' <summary>
    ''' DM word addresses of each block for slot 1; ReadPatterns and WritePatterns shift them for
    ''' each slot by the block's stride of 60, 30, 20 or 1 words.
    ''' </summary>
    Dim Two2Two As Integer = 2700
    Dim Distance As Integer = 4700
    Dim Loads As Integer = 5750
    Dim Speed As Integer = 6800
    Dim Mics As Integer = 950
    Dim Buffer As Integer = 40
    Dim Sys As Integer = 1940
    Dim PatternName As Integer = 15000
    Dim Two2TwoDM As Integer = 2700
    Dim DistanceDM As Integer = 4700
    Dim SpeedDM As Integer = 6800
    Dim MicsDM As Integer = 950
    Dim BufferDM As Integer = 40
    Dim SysDM As Integer = 1940
    Dim MicsPerLoadOnOff As Integer = 7740
    Dim CleanerVolPercent As Integer = 7770
    Dim CleanerRatioMainMix As Integer = 1958
    Dim CleanerRatioBackEndMix As Integer = 1959
    Dim CleanerRatioBackEndDistance As Integer = 1949
    Dim TankA_Volume As Integer = 9352
    Dim TankB_Volume As Integer = 9383
    Dim mModel As MachineFunctions.MachineAndModel
    ''' <summary>
    ''' Start of the three DM words read by the version check; this address does not depend on the
    ''' slot.
    ''' </summary>
    Dim Thoughtware As Integer = 16100
    ''' <summary>
    ''' Cleared before each check and set by the version reply. A check that gets no reply in
    ''' time therefore returns False.
    ''' </summary>
    Dim PLC_MatchesBradatix As Boolean

    ''' <summary>
    ''' Raised with the address just read, without its area letter; the handler picks the next block
    ''' to read.
    ''' </summary>
    Private Delegate Sub AfterReadDoneEventHandler(ByVal Initial As String)
    Private Event AfterReadDone As AfterReadDoneEventHandler

    ''' <summary>
    ''' Raised with the address just written; the handler writes the block that follows it.
    ''' </summary>
    Private Delegate Sub AfterWriteDoneEventHandler(ByVal Initial As String)
    Private Event AfterWriteDone As AfterWriteDoneEventHandler

    Private Delegate Sub PatternsWriteDoneEventHandler()
    Private Event PatternsWriteDone As PatternsWriteDoneEventHandler

    ''' <summary>
    ''' Raised after a slot's last block has been read, with the slot number and the path the
    ''' DataSet was written to.
    ''' </summary>
    Private Delegate Sub GotPatternEventHandler(ByVal PatternNumber As Integer, ByVal File As String)
    Private Event GotPattern As GotPatternEventHandler

    ''' <summary>
    ''' Raised after a slot's last block has been written, with that slot number.
    ''' </summary>
    Private Delegate Sub PatternsSentEventHandler(ByVal PatternNumber As Integer)
    Private Event PatternsSent As PatternsSentEventHandler

    ''' <summary>
    ''' Row cursor into the Data table: during a write it counts rows already sent, and during a
    ''' read of slots 2 to 30 it counts rows already filled.
    ''' </summary>
    Dim mRow As Integer = 0


    Public Sub New(ByVal model As MachineFunctions.MachineAndModel)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mModel = model
    End Sub

    ''' <summary>
    ''' Builds the driver only when none exists, so repeated calls keep the current one. PortStatus
    ''' 0 selects 7 data bits, even parity and two stop bits; 1 selects 8 data bits, no parity and
    ''' one stop bit; any other value leaves the driver's own defaults. The form is passed as
    ''' SynchronizingObject so the driver can marshal its events onto the form's thread.
    ''' </summary>
    Private Sub InitializeDriver()
        If IsNothing(mOmron) Then

            mOmron = New FINSHostLinkCom()
            Me.mOmron.BaudRate = 115200
            Select Case My.Settings.PortStatus
                Case 0
                    Me.mOmron.DataBits = 7
                    Me.mOmron.Parity = IO.Ports.Parity.Even
                    Me.mOmron.StopBits = IO.Ports.StopBits.Two
                Case 1
                    Me.mOmron.DataBits = 8
                    Me.mOmron.Parity = IO.Ports.Parity.None
                    Me.mOmron.StopBits = IO.Ports.StopBits.One
            End Select
            Me.mOmron.PortName = My.Settings.Comm
            Me.mOmron.TreatDataAsHex = True
            Me.mOmron.AsyncMode = True
            Me.mOmron.SynchronizingObject = Me
        End If
    End Sub

    Private Sub ReadWriteAllPatterns_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The driver has to exist before any button can start a version check or a transfer.
        Me.InitializeDriver()


        HelpText()
    End Sub

    Private Sub HelpText()

        lblHelp.Text = "This screen is used to Read all Patterns to a single file. This is useful when upgrading to a newer PLC program. " & vbCr _
        & vbCr & "Read: Read Patterns to a file and Save with a meaningful name." & vbCr _
        & vbCr & "Write: Open Saved file and write." & vbCr _
        & vbCr & "The grid is displayed with data only to show you that you have data opened to write."

    End Sub

    ''' <summary>
    ''' Requests three words from the version address; the reply is handled in the Thoughtware
    ''' branch of mOmron_DataReceived.
    ''' </summary>
    Private Sub ReadThoughtware()
        mOmron.ReadAny("D" & Thoughtware, 3)
    End Sub

    ''' <summary>
    ''' The reply is handled in mOmron_DataReceived, which sets PLC_MatchesBradatix. This method only
    ''' processes messages for 350 ms and then reads the flag, so the result depends on the reply
    ''' arriving within that time.
    ''' </summary>
    Private Function PLC_Matches_Bradatix() As Boolean
        ' Cleared first so that a True left over from an earlier check cannot pass this one.
        PLC_MatchesBradatix = False
        ReadThoughtware()

        'process messages in order to receive the return before grabbing the bool value from return
        Dim sw As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        ' DoEvents on each pass is what lets the reply handler run while this method waits; the 10
        ' ms sleep keeps the loop from spinning.
        Do While sw.ElapsedMilliseconds < 350
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop

        If PLC_MatchesBradatix Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The expected text comes from MachineFunctions for the machine type stored in the MT setting;
    ''' only a String.Compare result of 0 counts as a match.
    ''' </summary>
    Private Function IsThoughtwareMatched(ByVal PLCThoughtware As String) As Boolean
        Dim thoughtwareVer As String
        thoughtwareVer = MachineFunctions.EnumToMachineVersion(My.Settings.MT)

        If String.Compare(PLCThoughtware, thoughtwareVer) = 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Sets the slot, resets the row cursor, shifts every block address and starts the read chain
    ''' with the 60-word first block. For slot 3 this gives 2700 + 120 = 2820 for the first block,
    ''' 4760 for Distance, 1980 for Sys and 9354 for TankA_Volume.
    ''' </summary>
    Private Sub ReadPatterns(ByVal Slot As Integer)
        mSlot = Slot
        ' Slots 2 to 30 fill existing rows from row 0, so the cursor must start at 0; slot 1
        ' appends rows instead and does not move it.
        mRow = 0

        Two2Two = 2700 + ((mSlot - 1) * 60)
        Distance = 4700 + ((mSlot - 1) * 30)
        Loads = 5750 + ((mSlot - 1) * 30)
        Speed = 6800 + ((mSlot - 1) * 30)
        Mics = 950 + ((mSlot - 1) * 30)
        Buffer = 40 + ((mSlot - 1) * 30)
        Sys = 1940 + ((mSlot - 1) * 20)
        PatternName = 15000 + ((mSlot - 1) * 20)

        MicsPerLoadOnOff = 7740 + ((mSlot - 1) * 30)

        CleanerVolPercent = 7770 + ((mSlot - 1) * 30)
        CleanerRatioMainMix = 1958 + ((mSlot - 1) * 20)
        CleanerRatioBackEndMix = 1959 + ((mSlot - 1) * 20)
        CleanerRatioBackEndDistance = 1949 + ((mSlot - 1) * 20)
        TankA_Volume = 9352 + (mSlot - 1)
        TankB_Volume = 9383 + (mSlot - 1)

        ' Only the first block is requested here; each later block is requested from
        ' ReadWriteAllPatterns_AfterReadDone when the previous reply arrives.
        mOmron.ReadAny("D" & Two2Two.ToString, 60)
    End Sub

    ''' <summary>
    ''' Uses the same slot addresses as ReadPatterns, sends the first 60 rows of this slot's column
    ''' to the first block, and raises AfterWriteDone, whose handler writes each following block in
    ''' turn.
    ''' </summary>
    Private Sub WritePatterns(ByVal Slot As Integer)
        Dim msg As String()
        Dim ii As Integer
        Dim myPlc As OmronPlcAddress
        ' Rows are taken in the same order the read stored them, so every slot starts again at row
        ' 0.
        mRow = 0
        mSlot = Slot
        Two2Two = 2700 + ((mSlot - 1) * 60)
        Distance = 4700 + ((mSlot - 1) * 30)
        Loads = 5750 + ((mSlot - 1) * 30)
        Speed = 6800 + ((mSlot - 1) * 30)
        Mics = 950 + ((mSlot - 1) * 30)
        Buffer = 40 + ((mSlot - 1) * 30)
        Sys = 1940 + ((mSlot - 1) * 20)
        PatternName = 15000 + ((mSlot - 1) * 20)

        MicsPerLoadOnOff = 7740 + ((mSlot - 1) * 30)

        CleanerVolPercent = 7770 + ((mSlot - 1) * 30)
        CleanerRatioMainMix = 1958 + ((mSlot - 1) * 20)
        CleanerRatioBackEndMix = 1959 + ((mSlot - 1) * 20)
        CleanerRatioBackEndDistance = 1949 + ((mSlot - 1) * 20)
        TankA_Volume = 9352 + (mSlot - 1)
        TankB_Volume = 9383 + (mSlot - 1)

        ReDim msg(59)

        For ii = 0 To 59
            ' Needs a table named Data with a column for this slot and at least as many rows as
            ' the blocks consume; otherwise the lookup throws.
            msg(ii) = ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString)

            mRow += 1
        Next

        myPlc = New OmronPlcAddress("D" & Two2Two.ToString, msg.Length)
        mOmron.WriteData(myPlc, msg)
        ' The chain moves to the next block as soon as WriteData returns, without waiting for any
        ' reply event.
        RaiseEvent AfterWriteDone(Two2Two.ToString)
    End Sub

    ''' <summary>
    ''' Each branch matches the address just written and writes the block after it. The first block
    ''' is followed by Distance, Loads, Speed, Mics, Buffer, Sys and PatternName, then one word each
    ''' for five settings and, for the listed models, the two tank volumes. The row cursor reaches
    ''' 60, 90 and so on up to 240, then 260 after the name words, 265 after the single words and
    ''' 267 after the tanks.
    ''' </summary>
    Private Sub ReadWriteAllPatterns_AfterWriteDone(Initial As String) Handles Me.AfterWriteDone
        Dim Add As Double
        Dim ii As Integer
        Dim msg As String()
        Dim myPlc As OmronPlcAddress
        ' The address text is turned into a Double by implicit conversion, so the comparisons
        ' below are numeric.
        Add = Initial

        ' A branch's key is the block already written, not the one it writes: for example, Add =
        ' Buffer sends 30 rows to Sys.
        If Add = Two2Two Then
            ReDim msg(29)

            For ii = 0 To 29
                msg(ii) = ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString)

                mRow += 1
            Next

            myPlc = New OmronPlcAddress("D" & Distance.ToString, msg.Length)
            mOmron.WriteData(myPlc, msg)
            RaiseEvent AfterWriteDone(Distance.ToString)
        ElseIf Add = Distance Then
            ReDim msg(29)

            For ii = 0 To 29
                msg(ii) = ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString)

                mRow += 1
            Next

            myPlc = New OmronPlcAddress("D" & Loads.ToString, msg.Length)
            mOmron.WriteData(myPlc, msg)
            RaiseEvent AfterWriteDone(Loads.ToString)


        ElseIf Add = Loads Then
            ReDim msg(29)

            For ii = 0 To 29
                msg(ii) = ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString)

                mRow += 1
            Next

            myPlc = New OmronPlcAddress("D" & Speed.ToString, msg.Length)
            mOmron.WriteData(myPlc, msg)
            RaiseEvent AfterWriteDone(Speed.ToString)
        ElseIf Add = Speed Then
            ReDim msg(29)

            For ii = 0 To 29
                msg(ii) = ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString)

                mRow += 1
            Next

            myPlc = New OmronPlcAddress("D" & Mics.ToString, msg.Length)
            mOmron.WriteData(myPlc, msg)
            RaiseEvent AfterWriteDone(Mics.ToString)
        ElseIf Add = Mics Then
            ReDim msg(29)

            For ii = 0 To 29
                msg(ii) = ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString)

                mRow += 1
            Next

            myPlc = New OmronPlcAddress("D" & Buffer.ToString, msg.Length)
            mOmron.WriteData(myPlc, msg)
            RaiseEvent AfterWriteDone(Buffer.ToString)
        ElseIf Add = Buffer Then
            ReDim msg(29)

            For ii = 0 To 29
                msg(ii) = ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString)

                mRow += 1
            Next

            myPlc = New OmronPlcAddress("D" & Sys.ToString, msg.Length)
            mOmron.WriteData(myPlc, msg)
            RaiseEvent AfterWriteDone(Sys.ToString)
        ElseIf Add = Sys Then
            ' Twenty rows, matching the 20 words that the read takes from PatternName.
            ReDim msg(19)

            For ii = 0 To 19
                msg(ii) = ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString)

                mRow += 1
            Next

            myPlc = New OmronPlcAddress("D" & PatternName.ToString, msg.Length)
            mOmron.WriteData(myPlc, msg)
            RaiseEvent AfterWriteDone(PatternName.ToString)


        ElseIf Add = PatternName Then
            ' From here on each setting is a single word, so the array has one element.
            Const count As Integer = 0

            ReDim msg(count)

            msg(0) = ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString)
            mRow += 1
            myPlc = New OmronPlcAddress("D" & MicsPerLoadOnOff.ToString, msg.Length)
            mOmron.WriteData(myPlc, msg)
            RaiseEvent AfterWriteDone(MicsPerLoadOnOff.ToString)

        ElseIf Add = MicsPerLoadOnOff Then
            Const count As Integer = 0

            ReDim msg(count)

            msg(0) = ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString)
            mRow += 1
            myPlc = New OmronPlcAddress("D" & CleanerVolPercent.ToString, msg.Length)
            mOmron.WriteData(myPlc, msg)
            RaiseEvent AfterWriteDone(CleanerVolPercent.ToString)
        ElseIf Add = CleanerVolPercent Then
            Const count As Integer = 0

            ReDim msg(count)

            msg(0) = ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString)
            mRow += 1
            myPlc = New OmronPlcAddress("D" & CleanerRatioMainMix.ToString, msg.Length)
            mOmron.WriteData(myPlc, msg)
            RaiseEvent AfterWriteDone(CleanerRatioMainMix.ToString)
        ElseIf Add = CleanerRatioMainMix Then
            Const count As Integer = 0

            ReDim msg(count)

            msg(0) = ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString)
            mRow += 1
            myPlc = New OmronPlcAddress("D" & CleanerRatioBackEndMix.ToString, msg.Length)
            mOmron.WriteData(myPlc, msg)
            RaiseEvent AfterWriteDone(CleanerRatioBackEndMix.ToString)
        ElseIf Add = CleanerRatioBackEndMix Then
            Const count As Integer = 0

            ReDim msg(count)

            msg(0) = ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString)
            mRow += 1
            myPlc = New OmronPlcAddress("D" & CleanerRatioBackEndDistance.ToString, msg.Length)
            mOmron.WriteData(myPlc, msg)
            RaiseEvent AfterWriteDone(CleanerRatioBackEndDistance.ToString)

        ElseIf Add = CleanerRatioBackEndDistance Then
            ' Only the listed Walker and FLEX models carry the two tank volume words; for any
            ' other model the slot ends here with PatternsSent.
            Select Case mModel

                Case MachineFunctions.MachineAndModel.WalkerF16, MachineFunctions.MachineAndModel.WalkerF20, MachineFunctions.MachineAndModel.WalkerF21, MachineFunctions.MachineAndModel.WalkerF21A, _
                     MachineFunctions.MachineAndModel.WalkerF22, MachineFunctions.MachineAndModel.WalkerF22A, MachineFunctions.MachineAndModel.WalkerF16A, MachineFunctions.MachineAndModel.WalkerF22B, _
                     MachineFunctions.MachineAndModel.WalkerF17, MachineFunctions.MachineAndModel.WalkerF23, MachineFunctions.MachineAndModel.WalkerF23A, MachineFunctions.MachineAndModel.WalkerF40, _
                     MachineFunctions.MachineAndModel.WalkerF41, MachineFunctions.MachineAndModel.WalkerF41A, MachineFunctions.MachineAndModel.WalkerF24, MachineFunctions.MachineAndModel.WalkerF42, _
                     MachineFunctions.MachineAndModel.WalkerF25, MachineFunctions.MachineAndModel.WalkerF43, MachineFunctions.MachineAndModel.WalkerF26, MachineFunctions.MachineAndModel.WalkerF26A, _
                     MachineFunctions.MachineAndModel.WalkerF26B, MachineFunctions.MachineAndModel.WalkerF43A, MachineFunctions.MachineAndModel.WalkerF26C, MachineFunctions.MachineAndModel.WalkerF27, _
                     MachineFunctions.MachineAndModel.WalkerF44, MachineFunctions.MachineAndModel.WalkerF26D, MachineFunctions.MachineAndModel.WalkerF44A, MachineFunctions.MachineAndModel.WalkerF27A, _
                     MachineFunctions.MachineAndModel.WalkerF45, MachineFunctions.MachineAndModel.WalkerF45A, _
                     MachineFunctions.MachineAndModel.FLEXF16, MachineFunctions.MachineAndModel.FLEXF20, MachineFunctions.MachineAndModel.FLEXF21, MachineFunctions.MachineAndModel.FLEXF21A, _
                     MachineFunctions.MachineAndModel.FLEXF22, MachineFunctions.MachineAndModel.FLEXF22A, MachineFunctions.MachineAndModel.FLEXF16A, MachineFunctions.MachineAndModel.FLEXF22B, _
                     MachineFunctions.MachineAndModel.FLEXF17, MachineFunctions.MachineAndModel.FLEXF23, MachineFunctions.MachineAndModel.FLEXF23A, MachineFunctions.MachineAndModel.FLEXF40, _
                     MachineFunctions.MachineAndModel.FLEXF41, MachineFunctions.MachineAndModel.FLEXF41A, MachineFunctions.MachineAndModel.FLEXF24, MachineFunctions.MachineAndModel.FLEXF42, _
                     MachineFunctions.MachineAndModel.FLEXF25, MachineFunctions.MachineAndModel.FLEXF43, MachineFunctions.MachineAndModel.FLEXF26, MachineFunctions.MachineAndModel.FLEXF26A, _
                     MachineFunctions.MachineAndModel.FLEXF26B, MachineFunctions.MachineAndModel.FLEXF43A, MachineFunctions.MachineAndModel.FLEXF26C, MachineFunctions.MachineAndModel.FLEXF27, _
                     MachineFunctions.MachineAndModel.FLEXF44, MachineFunctions.MachineAndModel.FLEXF26D, MachineFunctions.MachineAndModel.FLEXF44A, MachineFunctions.MachineAndModel.FLEXF27A, _
                     MachineFunctions.MachineAndModel.FLEXF45, MachineFunctions.MachineAndModel.FLEXF45A

                    Const count As Integer = 0

                    ReDim msg(count)

                    msg(0) = ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString)
                    mRow += 1
                    myPlc = New OmronPlcAddress("D" & TankA_Volume.ToString, msg.Length)
                    mOmron.WriteData(myPlc, msg)
                    RaiseEvent AfterWriteDone(TankA_Volume.ToString)

                Case Else
                    RaiseEvent PatternsSent(mSlot)
            End Select


        ElseIf Add = TankA_Volume Then
            Const count As Integer = 0

            ReDim msg(count)

            msg(0) = ds.Tables("Data").Rows(mRow)("Slot" & mSlot.ToString)
            mRow += 1
            myPlc = New OmronPlcAddress("D" & TankB_Volume.ToString, msg.Length)
            mOmron.WriteData(myPlc, msg)
            RaiseEvent AfterWriteDone(TankB_Volume.ToString)

        ElseIf Add = TankB_Volume Then
            ' Tank B is the last block for the listed models.
            RaiseEvent PatternsSent(mSlot)
        End If

    End Sub

    ''' <summary>
    ''' Runs the version check, asks for confirmation, rebuilds an empty DataSet with the 30 slot
    ''' columns and starts at slot 1. Slot 1 must come first because its replies create the rows
    ''' that later slots fill.
    ''' </summary>
    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        If Not PLC_Matches_Bradatix() Then
            doBalloon("PLC version set in BRADATIX and PLC Version in Lane Machine do not match", 5)
            Exit Sub
        End If

        If DoQuestionBalloon("Read Pattern All Patterns and Save to a single file?", "OK") = DialogResult.No Then
            Exit Sub
        End If

        If IsNothing(ds) Then
            ds = New DataSet
            MakeTable()
        Else
            ' The old DataSet is emptied and replaced, so a new read never mixes with data from an
            ' earlier read or an opened file.
            ds.Clear()
            ds.Tables.Clear()
            ds = Nothing
            ds = New DataSet
            MakeTable()
        End If

        ReadPatterns(1)

    End Sub

    ''' <summary>
    ''' Adds the Data table with columns Slot1 to Slot30 and no rows; ds must exist and must not
    ''' already hold a Data table.
    ''' </summary>
    Private Sub MakeTable()
        Dim ii As Integer
        Dim Col As Integer = 1
        Dim dt As DataTable
        dt = ds.Tables.Add("Data")
        For ii = 0 To 29
            dt.Columns.Add("Slot" & Col.ToString)
            Col += 1
        Next
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Handles every read reply. The address drops its one-letter area prefix and becomes a number
    ''' that selects the block branch. For slot 1 each value becomes a new row; for later slots it
    ''' goes into the existing row at mRow, so a given row holds the same word position for every
    ''' slot. Version replies only set PLC_MatchesBradatix.
    ''' </summary>
    Private Sub mOmron_DataReceived(ByVal sender As Object, ByVal e As PlcComEventArgs) Handles mOmron.DataReceived
        Dim convertedAddress As String
        Dim num As Double
        Dim dr As DataRow
        Dim ii As Integer

        convertedAddress = e.PlcAddress.Remove(0, 1)
        num = convertedAddress
        ' The first block is matched by the range from its start to start + 60; every other block
        ' is matched only by its exact start address.
        If num >= Two2Two And num <= Two2Two + 60 Then
            For ii = 0 To e.Values.Count - 1
                If mSlot = 1 Then
                    dr = ds.Tables("Data").NewRow()

                    dr.Item("Slot" & mSlot.ToString) = e.Values(ii)
                    ds.Tables("Data").Rows.Add(dr)
                Else
                    ' Later slots need slot 1 to have created at least as many rows as they fill,
                    ' or this row lookup throws.
                    ds.Tables("Data").Rows(mRow).Item("Slot" & mSlot.ToString) = e.Values(ii)
                    mRow += 1
                End If

            Next
        ElseIf num >= Distance And num <= Distance Then
            For ii = 0 To e.Values.Count - 1
                If mSlot = 1 Then
                    dr = ds.Tables("Data").NewRow()

                    dr.Item("Slot" & mSlot.ToString) = e.Values(ii)
                    ds.Tables("Data").Rows.Add(dr)
                Else
                    ds.Tables("Data").Rows(mRow).Item("Slot" & mSlot.ToString) = e.Values(ii)
                    mRow += 1
                End If
            Next
        ElseIf num >= Loads And num <= Loads Then
            For ii = 0 To e.Values.Count - 1
                If mSlot = 1 Then
                    dr = ds.Tables("Data").NewRow()

                    dr.Item("Slot" & mSlot.ToString) = e.Values(ii)
                    ds.Tables("Data").Rows.Add(dr)
                Else
                    ds.Tables("Data").Rows(mRow).Item("Slot" & mSlot.ToString) = e.Values(ii)
                    mRow += 1
                End If
            Next
        ElseIf num >= Speed And num <= Speed Then
            For ii = 0 To e.Values.Count - 1
                If mSlot = 1 Then
                    dr = ds.Tables("Data").NewRow()

                    dr.Item("Slot" & mSlot.ToString) = e.Values(ii)
                    ds.Tables("Data").Rows.Add(dr)
                Else
                    ds.Tables("Data").Rows(mRow).Item("Slot" & mSlot.ToString) = e.Values(ii)
                    mRow += 1
                End If
            Next
        ElseIf num >= Sys And num <= Sys Then
            For ii = 0 To e.Values.Count - 1
                If mSlot = 1 Then
                    dr = ds.Tables("Data").NewRow()

                    dr.Item("Slot" & mSlot.ToString) = e.Values(ii)
                    ds.Tables("Data").Rows.Add(dr)
                Else
                    ds.Tables("Data").Rows(mRow).Item("Slot" & mSlot.ToString) = e.Values(ii)
                    mRow += 1
                End If
            Next
        ElseIf num >= Mics And num <= Mics Then
            For ii = 0 To e.Values.Count - 1
                If mSlot = 1 Then
                    dr = ds.Tables("Data").NewRow()

                    dr.Item("Slot" & mSlot.ToString) = e.Values(ii)
                    ds.Tables("Data").Rows.Add(dr)
                Else
                    ds.Tables("Data").Rows(mRow).Item("Slot" & mSlot.ToString) = e.Values(ii)
                    mRow += 1
                End If
            Next
        ElseIf num >= Buffer And num <= Buffer Then
            For ii = 0 To e.Values.Count - 1
                If mSlot = 1 Then
                    dr = ds.Tables("Data").NewRow()

                    dr.Item("Slot" & mSlot.ToString) = e.Values(ii)
                    ds.Tables("Data").Rows.Add(dr)
                Else
                    ds.Tables("Data").Rows(mRow).Item("Slot" & mSlot.ToString) = e.Values(ii)
                    mRow += 1
                End If
            Next
        ElseIf num >= PatternName And num <= PatternName Then
            For ii = 0 To e.Values.Count - 1
                If mSlot = 1 Then
                    dr = ds.Tables("Data").NewRow()

                    dr.Item("Slot" & mSlot.ToString) = e.Values(ii)
                    ds.Tables("Data").Rows.Add(dr)
                Else
                    ds.Tables("Data").Rows(mRow).Item("Slot" & mSlot.ToString) = e.Values(ii)
                    mRow += 1
                End If
            Next
        ElseIf num >= MicsPerLoadOnOff And num <= MicsPerLoadOnOff Then
            For ii = 0 To e.Values.Count - 1
                If mSlot = 1 Then
                    dr = ds.Tables("Data").NewRow()

                    dr.Item("Slot" & mSlot.ToString) = e.Values(ii)
                    ds.Tables("Data").Rows.Add(dr)
                Else
                    ds.Tables("Data").Rows(mRow).Item("Slot" & mSlot.ToString) = e.Values(ii)
                    Console.WriteLine("Mics " & e.Values(ii))
                    mRow += 1
                End If
            Next
        ElseIf num >= CleanerVolPercent And num <= CleanerVolPercent Then
            For ii = 0 To e.Values.Count - 1
                If mSlot = 1 Then
                    dr = ds.Tables("Data").NewRow()

                    dr.Item("Slot" & mSlot.ToString) = e.Values(ii)
                    ds.Tables("Data").Rows.Add(dr)
                Else
                    ds.Tables("Data").Rows(mRow).Item("Slot" & mSlot.ToString) = e.Values(ii)
                    Console.WriteLine("Cleaner " & e.Values(ii))
                    mRow += 1
                End If
            Next
        ElseIf num >= CleanerRatioMainMix And num <= CleanerRatioMainMix Then
            For ii = 0 To e.Values.Count - 1
                If mSlot = 1 Then
                    dr = ds.Tables("Data").NewRow()

                    dr.Item("Slot" & mSlot.ToString) = e.Values(ii)
                    ds.Tables("Data").Rows.Add(dr)
                Else
                    ds.Tables("Data").Rows(mRow).Item("Slot" & mSlot.ToString) = e.Values(ii)
                    Console.WriteLine("Cleaner main mix " & e.Values(ii))
                    mRow += 1
                End If
            Next
        ElseIf num >= CleanerRatioBackEndMix And num <= CleanerRatioBackEndMix Then
            For ii = 0 To e.Values.Count - 1
                If mSlot = 1 Then
                    dr = ds.Tables("Data").NewRow()

                    dr.Item("Slot" & mSlot.ToString) = e.Values(ii)
                    ds.Tables("Data").Rows.Add(dr)
                Else
                    ds.Tables("Data").Rows(mRow).Item("Slot" & mSlot.ToString) = e.Values(ii)
                    Console.WriteLine("Cleaner back mix " & e.Values(ii))
                    mRow += 1
                End If
            Next
        ElseIf num >= CleanerRatioBackEndDistance And num <= CleanerRatioBackEndDistance Then
            For ii = 0 To e.Values.Count - 1
                If mSlot = 1 Then
                    dr = ds.Tables("Data").NewRow()

                    dr.Item("Slot" & mSlot.ToString) = e.Values(ii)
                    ds.Tables("Data").Rows.Add(dr)
                Else
                    ds.Tables("Data").Rows(mRow).Item("Slot" & mSlot.ToString) = e.Values(ii)
                    Console.WriteLine("Cleaner  mix distance " & e.Values(ii))
                    mRow += 1
                End If
            Next
        ElseIf num >= TankA_Volume And num <= TankA_Volume Then
            For ii = 0 To e.Values.Count - 1
                If mSlot = 1 Then
                    dr = ds.Tables("Data").NewRow()

                    dr.Item("Slot" & mSlot.ToString) = e.Values(ii)
                    ds.Tables("Data").Rows.Add(dr)
                Else
                    ds.Tables("Data").Rows(mRow).Item("Slot" & mSlot.ToString) = e.Values(ii)
                    Console.WriteLine("Tank A Volume " & e.Values(ii))
                    mRow += 1
                End If
            Next
        ElseIf num >= TankB_Volume And num <= TankB_Volume Then
            For ii = 0 To e.Values.Count - 1
                If mSlot = 1 Then
                    dr = ds.Tables("Data").NewRow()

                    dr.Item("Slot" & mSlot.ToString) = e.Values(ii)
                    ds.Tables("Data").Rows.Add(dr)
                Else
                    ds.Tables("Data").Rows(mRow).Item("Slot" & mSlot.ToString) = e.Values(ii)
                    Console.WriteLine("Tank B Volume " & e.Values(ii))
                    mRow += 1
                End If
            Next
        ElseIf num = Thoughtware Then
            Dim matchingTW As String
            matchingTW = HexToString(e.Values(0)) & HexToString(e.Values(1)) & HexToString(e.Values(2))

            If IsThoughtwareMatched(matchingTW) Then
                PLC_MatchesBradatix = True
            Else
                PLC_MatchesBradatix = False
            End If
        End If

        ' Version replies stop here, so a version check never starts or advances a pattern read.
        If num <> Thoughtware Then
            RaiseEvent AfterReadDone(convertedAddress)
        End If
    End Sub

    ''' <summary>
    ''' Picks the next read from the address just read, using the same order and sizes as the write
    ''' chain: 60 words, six blocks of 30, 20 name words, five single words and, for the listed
    ''' models, two tank words. After the last block the whole DataSet is written to AllPatterns.pat
    ''' in the application folder and GotPattern is raised.
    ''' </summary>
    Private Sub ReadWriteAllPatterns_AfterReadDone(Initial As String) Handles Me.AfterReadDone
        Dim Add As Double

        Add = Initial


        If Add >= Two2Two And Add <= Two2Two + 60 Then
            mOmron.ReadAny("D" & Distance.ToString, 30)
        ElseIf Add >= Distance And Add <= Distance Then
            mOmron.ReadAny("D" & Loads.ToString, 30)
        ElseIf Add >= Loads And Add <= Loads Then
            mOmron.ReadAny("D" & Speed.ToString, 30)
        ElseIf Add >= Speed And Add <= Speed Then
            mOmron.ReadAny("D" & Mics.ToString, 30)
        ElseIf Add >= Mics And Add <= Mics Then
            mOmron.ReadAny("D" & Buffer.ToString, 30)
        ElseIf Add >= Buffer And Add <= Buffer Then
            mOmron.ReadAny("D" & Sys.ToString, 30)
        ElseIf Add >= Sys And Add <= Sys Then
            ' The Sys reply was 30 words, and the name block that follows is 20 words long.
            mOmron.ReadAny("D" & PatternName.ToString, 20)
        ElseIf Add >= PatternName And Add <= PatternName Then
            mOmron.ReadAny("D" & MicsPerLoadOnOff.ToString, 1)
        ElseIf Add >= MicsPerLoadOnOff And Add <= MicsPerLoadOnOff Then
            mOmron.ReadAny("D" & CleanerVolPercent.ToString, 1)
        ElseIf Add >= CleanerVolPercent And Add <= CleanerVolPercent Then
            mOmron.ReadAny("D" & CleanerRatioMainMix.ToString, 1)
        ElseIf Add >= CleanerRatioMainMix And Add <= CleanerRatioMainMix Then
            mOmron.ReadAny("D" & CleanerRatioBackEndMix.ToString, 1)
        ElseIf Add >= CleanerRatioBackEndMix And Add <= CleanerRatioBackEndMix Then
            mOmron.ReadAny("D" & CleanerRatioBackEndDistance.ToString, 1)
        ElseIf Add >= CleanerRatioBackEndDistance And Add <= CleanerRatioBackEndDistance Then
            Select Case mModel

                Case MachineFunctions.MachineAndModel.WalkerF16, MachineFunctions.MachineAndModel.WalkerF20, MachineFunctions.MachineAndModel.WalkerF21, MachineFunctions.MachineAndModel.WalkerF21A, _
                     MachineFunctions.MachineAndModel.WalkerF22, MachineFunctions.MachineAndModel.WalkerF22A, MachineFunctions.MachineAndModel.WalkerF16A, MachineFunctions.MachineAndModel.WalkerF22B, _
                     MachineFunctions.MachineAndModel.WalkerF17, MachineFunctions.MachineAndModel.WalkerF23, MachineFunctions.MachineAndModel.WalkerF23A, MachineFunctions.MachineAndModel.WalkerF40, _
                     MachineFunctions.MachineAndModel.WalkerF41, MachineFunctions.MachineAndModel.WalkerF41A, MachineFunctions.MachineAndModel.WalkerF24, MachineFunctions.MachineAndModel.WalkerF42, _
                     MachineFunctions.MachineAndModel.WalkerF25, MachineFunctions.MachineAndModel.WalkerF43, MachineFunctions.MachineAndModel.WalkerF26, MachineFunctions.MachineAndModel.WalkerF26A, _
                     MachineFunctions.MachineAndModel.WalkerF26B, MachineFunctions.MachineAndModel.WalkerF43A, MachineFunctions.MachineAndModel.WalkerF26C, MachineFunctions.MachineAndModel.WalkerF27, _
                     MachineFunctions.MachineAndModel.WalkerF44, MachineFunctions.MachineAndModel.WalkerF26D, MachineFunctions.MachineAndModel.WalkerF44A, MachineFunctions.MachineAndModel.WalkerF27A, _
                     MachineFunctions.MachineAndModel.WalkerF45, MachineFunctions.MachineAndModel.WalkerF45A, _
                     MachineFunctions.MachineAndModel.FLEXF16, MachineFunctions.MachineAndModel.FLEXF20, MachineFunctions.MachineAndModel.FLEXF21, MachineFunctions.MachineAndModel.FLEXF21A, _
                     MachineFunctions.MachineAndModel.FLEXF22, MachineFunctions.MachineAndModel.FLEXF22A, MachineFunctions.MachineAndModel.FLEXF16A, MachineFunctions.MachineAndModel.FLEXF22B, _
                     MachineFunctions.MachineAndModel.FLEXF17, MachineFunctions.MachineAndModel.FLEXF23, MachineFunctions.MachineAndModel.FLEXF23A, MachineFunctions.MachineAndModel.FLEXF40, _
                     MachineFunctions.MachineAndModel.FLEXF41, MachineFunctions.MachineAndModel.FLEXF41A, MachineFunctions.MachineAndModel.FLEXF24, MachineFunctions.MachineAndModel.FLEXF42, _
                     MachineFunctions.MachineAndModel.FLEXF25, MachineFunctions.MachineAndModel.FLEXF43, MachineFunctions.MachineAndModel.FLEXF26, MachineFunctions.MachineAndModel.FLEXF26A, _
                     MachineFunctions.MachineAndModel.FLEXF26B, MachineFunctions.MachineAndModel.FLEXF43A, MachineFunctions.MachineAndModel.FLEXF26C, MachineFunctions.MachineAndModel.FLEXF27, _
                     MachineFunctions.MachineAndModel.FLEXF44, MachineFunctions.MachineAndModel.FLEXF26D, MachineFunctions.MachineAndModel.FLEXF44A, MachineFunctions.MachineAndModel.FLEXF27A, _
                     MachineFunctions.MachineAndModel.FLEXF45, MachineFunctions.MachineAndModel.FLEXF45A

                    mOmron.ReadAny("D" & TankA_Volume.ToString, 1)

                Case Else
                    ' Models without tank volumes finish the slot here.
                    ds.WriteXml(AppPath() & "AllPatterns.pat")
                    RaiseEvent GotPattern(mSlot, AppPath() & "AllPatterns.pat")
            End Select

        ElseIf Add >= TankA_Volume And Add <= TankA_Volume Then
            mOmron.ReadAny("D" & TankB_Volume.ToString, 1)
        ElseIf Add >= TankB_Volume And Add <= TankB_Volume Then

            ' This file is rewritten after every slot, so it always holds every slot read so far.
            ds.WriteXml(AppPath() & "AllPatterns.pat")

            RaiseEvent GotPattern(mSlot, AppPath() & "AllPatterns.pat")

        End If

    End Sub

    ''' <summary>
    ''' Hands the label and the text to the SetLabelText delegate as its two arguments through
    ''' Invoke on the form.
    ''' </summary>
    Private Sub upDatePatternCountLabel(ByVal L As DevExpress.XtraEditors.LabelControl, ByVal msg As String)
        Dim args(1) As Object
        args(0) = L
        args(1) = msg
        Me.Invoke(SetLabelText, args)

    End Sub

    ''' <summary>
    ''' Moves on to the next slot until slot 30 is done; after slot 30 it binds the grid to the Data
    ''' table, sets the column widths and offers to save.
    ''' </summary>
    Private Sub ReadWriteAllPatterns_GotPattern(ByVal PatternNumber As Integer, ByVal File As String) Handles Me.GotPattern
        upDatePatternCountLabel(lblPatNum, "Reading " & PatternNumber.ToString)
        ' Slot 30 is the last, so ReadPatterns is never called with 31.
        If PatternNumber = 30 Then

            ' Each grid change goes through Me.Invoke so that it runs on the form's thread.
            Me.Invoke(Sub()
                          grd.Sheets(0).DataSource = Nothing
                      End Sub)


            Application.DoEvents()

            Me.Invoke(Sub()
                          grd.Sheets(0).DataSource = ds.Tables("Data")
                      End Sub)

            Me.Invoke(Sub()
                          SetColWidth()
                      End Sub)


            ' Declining leaves the data in ds and in AllPatterns.pat; on this path only SaveFile
            ' enables btnWrite.
            If DoQuestionBalloon("Read Pattern All Patterns and Save to a file?", "OK") = DialogResult.No Then

                Exit Sub
            End If

            Me.Invoke(Sub()
                          SaveFile()
                      End Sub)

        Else
            ' The next slot's read starts inside this handler, so the 30-slot read carries on from
            ' event to event.
            PatternNumber += 1
            ReadPatterns(PatternNumber)
        End If
    End Sub

    ''' <summary>
    ''' Reports the slot just written, then pauses 750 ms and writes the next slot, up to slot 30.
    ''' Before each even slot from 2 to 28 the driver is disposed and rebuilt with the same
    ''' settings, with 200 ms pauses around the rebuild; odd slots and slot 30 keep the current
    ''' driver.
    ''' </summary>
    Private Sub ReadWriteAllPatterns_PatternsSent(ByVal PatternNumber As Integer) Handles Me.PatternsSent

        upDatePatternCountLabel(lblPatNum, "Writing " & PatternNumber.ToString)

        ' Lets pending messages, such as the label update, run before the sleeps below block the
        ' thread.
        Application.DoEvents()
        If PatternNumber = 30 Then
            doBalloon(30 & " All Patterns Written back  to PLC", 3)
        Else
            Threading.Thread.Sleep(750)

            PatternNumber += 1

            Select Case PatternNumber

                Case 2, 4, 6, 8, 10, 12, 14, 16, 18, 20, 22, 24, 26, 28
                    Me.KillOmron()
                    Threading.Thread.Sleep(200)
                    Me.InitializeDriver()
                    Threading.Thread.Sleep(200)
            End Select

            WritePatterns(PatternNumber)
        End If

    End Sub

    Private Sub ReadWriteAllPatterns_PatternsWriteDone() Handles Me.PatternsWriteDone
    End Sub

    ''' <summary>
    ''' Shows a save dialog that defaults to AllPatterns and writes ds as XML to the chosen file;
    ''' btnWrite is enabled whether or not the user saved.
    ''' </summary>
    Private Sub SaveFile()

        Dim SD = New SaveFileDialog

        SD.Filter = "Pattern Files (*.pat)|*.*|All Files|*.*"
        SD.DefaultExt = "pat"
        SD.FileName = "AllPatterns"
        SD.AddExtension = True

        ' Show save file dialog box
        Dim result = SD.ShowDialog()

        ' Process input if the user clicked OK
        If SD.FileName <> "" And result = DialogResult.OK Then
            ' WriteXml with only a file name writes the data without a schema, in the same form as
            ' AllPatterns.pat.
            ds.WriteXml(SD.FileName)

        End If
        btnWrite.Enabled = True

    End Sub

    ''' <summary>
    ''' Loads a saved pattern file into ds and shows it. If ds already exists it is replaced by a
    ''' fresh DataSet without calling MakeTable, so ReadXml builds the Data table from the file; if
    ''' ds is new, MakeTable creates the Data table first and ReadXml fills it.
    ''' </summary>
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Dim fd As New OpenFileDialog()
        fd.DefaultExt = "pat"
        fd.Filter = "Pattern Files (*.pat)|*.pat"
        fd.RestoreDirectory = True

        If fd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If IsNothing(ds) Then
                ds = New DataSet
                MakeTable()
            Else
                ds.Clear()
                ds.Tables.Clear()
                ds = Nothing
                ds = New DataSet
            End If

            ds.ReadXml(fd.FileName)

            grd.Sheets(0).DataSource = ds.Tables("Data")

            SetColWidth()

            btnWrite.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Sets the first 30 columns of the active sheet to width 50; the sheet must have at least 30
    ''' columns, which the bound Data table provides.
    ''' </summary>
    Private Sub SetColWidth()
        Dim ii As Integer

        For ii = 0 To 29
            grd.ActiveSheet.Columns(ii).Width = 50
        Next
    End Sub

    ''' <summary>
    ''' Checks the PLC version, asks for confirmation, and refuses when the first grid cell is
    ''' empty, meaning nothing has been read or opened. It then writes from slot 1; the whole
    ''' 30-slot write runs as one nested chain of calls and events started from this handler.
    ''' </summary>
    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWrite.Click
        If Not PLC_Matches_Bradatix() Then
            doBalloon("PLC version set in BRADATIX and PLC Version in Lane Machine do not match", 5)
            Exit Sub
        End If

        If DoQuestionBalloon("Write All Patterns from saved file to PLC?", "OK") = DialogResult.No Then
            Exit Sub
        End If

        ' Only the first cell of the grid is checked, not the rest of ds.
        If grd.Sheets(0).GetText(0, 0) = "" Then
            doBalloon("Must Open or Read Pattern before writing", 3)
            Exit Sub
        End If

        WritePatterns(1)

    End Sub

    ''' <summary>
    ''' Enlarges the hovered label's font to 16 bold; the sender must be a LabelControl or the
    ''' DirectCast throws.
    ''' </summary>
    Private Sub MenuButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnOpen.MouseEnter,
     btnRead.MouseEnter, btnWrite.MouseEnter

        Dim lbl As DevExpress.XtraEditors.LabelControl = DirectCast(sender, DevExpress.XtraEditors.LabelControl)
        lbl.Font = HoverFont(lbl.Font.FontFamily, 16, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Restores the 12 bold font when the pointer leaves the label.
    ''' </summary>
    Private Sub MenuButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnOpen.MouseLeave,
     btnRead.MouseLeave, btnWrite.MouseLeave

        Dim lbl As DevExpress.XtraEditors.LabelControl = DirectCast(sender, DevExpress.XtraEditors.LabelControl)
        lbl.Font = HoverFont(lbl.Font.FontFamily, 12, FontStyle.Bold)
    End Sub
End Class
