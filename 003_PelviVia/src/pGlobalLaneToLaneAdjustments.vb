' Lets an operator read, adjust, save, reopen and send per-lane step 7 pulse values for
' lane-to-lane travel in two directions, exchanged with an Omron PLC through a FINS Host Link
' serial driver. Each read works in two stages. mOmron_DataReceived takes the reply by PLC address
' and fills dsLeftToRight or dsRightToLeft, then the private ReadDone event rebinds the grid and
' sets which menus and buttons are live. The lane count read from D23304 at load sets the row
' count of both grids: lanes minus one. The chosen direction and row group (capping or rail) are
' held only in the BackColor of the direction and adjust buttons, with LightYellow meaning
' selected, and every handler tests those colors. A right-to-left send first reads the whole
' 90-word block, marked by Write_RightToLeft, so words beyond the grid rows are written back
' unchanged.
Imports OmronDriver131.Omron
Imports OmronDriver131.Common
Imports System.IO

Public Class pGlobalLaneToLaneAdjustments

    ''' <summary>
    ''' Serial PLC driver, created by InitializeOmron and disposed and cleared by KillOmron;
    ''' declared WithEvents so ComError and DataReceived are handled below.
    ''' </summary>
    Private WithEvents mOmron As FINSHostLinkCom
    Private Event LoadCompleted()
    ''' <summary>
    ''' Raised by mOmron_DataReceived once a reply's values are in the DataSet; its handler rebinds
    ''' the grid, or for D8969 with the send flag set, performs the right-to-left write.
    ''' </summary>
    Private Event ReadDone(ByVal Address As String)
    ''' <summary>
    ''' Raised right after a WriteData call is issued, carrying the address written; the handler
    ''' shows the completion balloon and, for D8969, clears Write_RightToLeft.
    ''' </summary>
    Private Event WriteDone(ByVal Address As String)

    ''' <summary>
    ''' Backing data for the left-to-right grid: one table named System with Lanes, Value (pulses),
    ''' Inches and Centimeter columns, all strings. The whole DataSet is also what the LR pattern
    ''' files hold.
    ''' </summary>
    Private dsLeftToRight As New DataSet
    Private dsRightToLeft As New DataSet

    ''' <summary>
    ''' Lane count from PLC word D23304, set on its reply; each grid has Lanes - 1 rows, one per
    ''' adjacent lane pair.
    ''' </summary>
    Dim Lanes As Integer
    ''' <summary>
    ''' Scratch labels for grid rows such as "1-2"; with 201 slots, lane counts up to 202 fit.
    ''' </summary>
    Dim GridProperty(200) As String
    ''' <summary>
    ''' Last index of Step7 for a left-to-right send, that is grid rows minus one.
    ''' </summary>
    Dim arrCnt As Integer = 0
    ''' <summary>
    ''' Outgoing word buffer. A left-to-right send resizes it to the grid row count; a right-to-left
    ''' send resizes it to 90 words and fills it from the PLC before the grid's part is merged in.
    ''' </summary>
    Private Step7(89) As String

    ''' <summary>
    ''' True only between a right-to-left send request and its WriteDone or a communication error.
    ''' </summary>
    Dim Write_RightToLeft As Boolean = False

#Region "Kill Omron Comm"

    ''' <summary>
    ''' Releases the serial driver. InitializeOmron only builds a driver when the field is Nothing,
    ''' so clearing it lets a later Load create a fresh one.
    ''' </summary>
    Private Sub KillOmron()
        mOmron.Dispose()
        mOmron = Nothing
    End Sub
#End Region

#Region "Header and Menu Region"

    Private Sub Header_BackRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.BackRequest
        ' The port is released before the next page is loaded.
        KillOmron()
        mMain.LoadPage(mMain.States.WalkSettings, Me)
    End Sub

    Private Sub CloseBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
        CloseBradatix()
    End Sub

    Private Sub MaxBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.MaximizeRequest
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    Dim drag As Boolean
    Dim posX As Integer
    Dim posY As Integer
    ''' <summary>
    ''' Ends a window drag begun in Header_HeaderMouseDown.
    ''' </summary>
    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseUp, Me.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseMove, Me.MouseMove
        If drag Then
            ' Keeps the offset recorded on mouse down so the window follows the cursor: with Left
            ' 100 and cursor X 250 at the press, posX is 150, and a cursor at X 300 puts Left at
            ' 150.
            mMain.Top = Windows.Forms.Cursor.Position.Y - posY
            mMain.Left = Windows.Forms.Cursor.Position.X - posX
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Starts a drag of the main window from the header or the page background, recording the
    ''' cursor's offset from mMain's top-left corner.
    ''' </summary>
    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseDown, Me.MouseDown
        drag = True
        posX = Windows.Forms.Cursor.Position.X - mMain.Left
        posY = Windows.Forms.Cursor.Position.Y - mMain.Top
    End Sub

    ''' <summary>
    ''' The File and Send menu captions turn black while their drop-downs are open and white again
    ''' when closed.
    ''' </summary>
    Private Sub mnuFile_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.DropDownClosed
        mnuFile.ForeColor = Color.White
    End Sub

    Private Sub mnuFile_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.DropDownOpened
        mnuFile.ForeColor = Color.Black
    End Sub

    Private Sub mnuSend_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSend.DropDownClosed
        mnuSend.ForeColor = Color.White
    End Sub

    Private Sub mnuSend_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSend.DropDownOpened
        mnuSend.ForeColor = Color.Black
    End Sub

#End Region

    ''' <summary>
    ''' Hover effect shared by all the label-buttons: the font grows to size 20 on enter and returns
    ''' to 16 on leave. The sender must be a LabelControl, or the CType throws.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdjustCapping.MouseEnter, btnAdjustRail.MouseEnter, btnCloseHelp.MouseEnter, btnHelp.MouseEnter, btnLeftToRight.MouseEnter, btnMinus1.MouseEnter, btnMinus10.MouseEnter, btnPlus1.MouseEnter, btnPlus10.MouseEnter, btnRightToLeft.MouseEnter
        Dim lbl As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        lbl.Font = HoverFont(lbl.Font.FontFamily, 20)
    End Sub

    Private Sub PlusMinusButtons_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdjustCapping.MouseLeave, btnAdjustRail.MouseLeave, btnCloseHelp.MouseLeave, btnHelp.MouseLeave, btnLeftToRight.MouseLeave, btnMinus1.MouseLeave, btnMinus10.MouseLeave, btnPlus1.MouseLeave, btnPlus10.MouseLeave, btnRightToLeft.MouseLeave
        Dim lbl As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        lbl.Font = HoverFont(lbl.Font.FontFamily, 16)
    End Sub

    ''' <summary>
    ''' Public entry point with an empty body; calling it has no effect here.
    ''' </summary>
    Public Sub AlwaysRunMe()
    End Sub

#Region "Setup Omron Comm"

    ''' <summary>
    ''' Builds and configures the driver once; an existing mOmron is reused unchanged.
    ''' </summary>
    Private Sub InitializeOmron()
        If IsNothing(mOmron) Then
            mOmron = New FINSHostLinkCom
            mOmron.BaudRate = 115200
            ' PortStatus 0 selects 7 data bits, even parity and 2 stop bits, and 1 selects 8 data
            ' bits, no parity and 1 stop bit. Any other value leaves the driver's own framing.
            Select Case My.Settings.PortStatus
                Case 0
                    mOmron.DataBits = 7
                    mOmron.Parity = IO.Ports.Parity.Even
                    mOmron.StopBits = IO.Ports.StopBits.Two
                Case 1
                    mOmron.DataBits = 8
                    mOmron.Parity = IO.Ports.Parity.None
                    mOmron.StopBits = IO.Ports.StopBits.One
            End Select
            mOmron.PortName = My.Settings.Comm
            mOmron.TreatDataAsHex = True
            ' With AsyncMode on, this code takes every read's result from the DataReceived event
            ' rather than from the ReadAny call.
            mOmron.AsyncMode = True
            mOmron.SynchronizingObject = Me
        End If
    End Sub

#End Region

#Region "Form Load Help and Default Stuff"

    Private Sub pGlobalLaneToLaneAdjustments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        InitializeOmron()
        ' The grids are not built here. SetLeftToRightGrid and SetRightToLeftGrid run only when
        ' the D23304 reply arrives, so until then neither DataSet has a System table.
        mOmron.ReadAny("D23304", 1)   ' READ NUMBER OF LANES IN D23304. Then we can Set Grids for Selected Lanes
        HelpText()

        ' Pattern files are saved, listed and deleted in these two folders under AppPath().
        If Not Directory.Exists(AppPath() & "GlobalSkipLaneToLaneLR") Then
            Directory.CreateDirectory(AppPath() & "GlobalSkipLaneToLaneLR")
        End If

        If Not Directory.Exists(AppPath() & "GlobalSkipLaneToLaneRL") Then
            Directory.CreateDirectory(AppPath() & "GlobalSkipLaneToLaneRL")
        End If
    End Sub

    ''' <summary>
    ''' Fills the help panel text; the panel is shown and hidden only by its width in btnHelp_Click
    ''' and btnCloseHelp_Click, 604 to show and 0 to hide.
    ''' </summary>
    Private Sub HelpText()

        lblHelp1.Text = "First choose a direction by pressing either [Left To Right] or [Right To  Left]. The direction you have chosen  will turn yellow." & vbCr + vbCr +
                        "Read values into the grid or Open a previously Saved Skip Pattern" & vbCr +
                        "Press on [Adjust Capping]  or [Adjust Rail] and it will change color to show it is enabled to be adjusted. " & vbCr + vbCr +
                        "Use the buttons at the bottom to increase or decrease the value. This will adjust all of the values for Cappings or Rail" & vbCr + vbCr +
                        "Use your [Next] and [Previous] buttons to advance lanes or back up lanes, for viewing." & vbCr + vbCr +
                        "When done making edits, save the edits to a file.  The default folders are GlobalSkipLaneToLaneLR and GlobalSkipLaneToLaneRL inside this applications folder" & vbCr +
                        "STEP #7 is used to travel to the next lane. Step #7 is also the step that is adjusted by the Whiskers."
    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        pnHelp.Width = 604
    End Sub

    Private Sub btnCloseHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseHelp.Click
        pnHelp.Width = 0
    End Sub

#End Region

    ''' <summary>
    ''' Builds the left-to-right table with one row per adjacent lane pair in ascending order, with
    ''' Value and its conversions blank until a read or file open fills them. For example, Lanes = 4
    ''' gives "1-2", "2-3" and "3-4". With Lanes below 2, both loops run zero times and the table
    ''' has no rows.
    ''' </summary>
    Private Sub SetLeftToRightGrid()
        Dim StartLane As Integer = 0
        'BUILD STRING ARRAY FIRST. SHORTER FOR Lanes-1

        For G As Integer = 0 To Lanes - 2
            StartLane = G + 1
            GridProperty(G) = StartLane & "-" & StartLane + 1
        Next

        ' Every other method finds this table by the name System, and WriteXml stores it under
        ' that name in the pattern files.
        Dim dt As DataTable = dsLeftToRight.Tables.Add("System")
        dt.Columns.Add("Lanes", GetType(String))
        dt.Columns.Add("Value", GetType(String))
        dt.Columns.Add("Inches", GetType(String))
        dt.Columns.Add("Centimeter", GetType(String))
        For F As Integer = 0 To Lanes - 2
            Dim dr As DataRow = dsLeftToRight.Tables("System").NewRow
            dr("Lanes") = GridProperty(F)
            dr("Value") = ""
            dr("Inches") = ""
            dr("Centimeter") = ""
            dsLeftToRight.Tables("System").Rows.Add(dr)
        Next

        ' Binding puts the Value column at grid column 1, which the send, adjust and label code
        ' read by index.
        grdLefttoRight.DataSource = dsLeftToRight.Tables("System")
        SetGridSettings(grdLefttoRight.Sheets(0))
    End Sub

    ''' <summary>
    ''' Fixed widths for the four bound columns, reapplied after each rebind.
    ''' </summary>
    Private Sub SetGridSettings(ByVal g As FarPoint.Win.Spread.SheetView)
        g.Columns(0).Width = 50.0F
        g.Columns(1).Width = 50.0F
        g.Columns(2).Width = 50.0F
        g.Columns(3).Width = 80.0F
    End Sub

    ''' <summary>
    ''' Same table shape as SetLeftToRightGrid, but the pairs count down from the highest lane:
    ''' Lanes = 4 gives "4-3", "3-2" and "2-1". This row order matches the reversed word order used
    ''' by the D8969 read and send.
    ''' </summary>
    Private Sub SetRightToLeftGrid()
        Dim StartLane As Integer = 0
        'BUILD STRING ARRAY FIRST. SHORTER FOR Lanes-1
        For G As Integer = 0 To Lanes - 2
            StartLane = Lanes - G
            GridProperty(G) = StartLane & "-" & StartLane - 1
        Next

        Dim dt As DataTable = dsRightToLeft.Tables.Add("System")
        dt.Columns.Add("Lanes", GetType(String))
        dt.Columns.Add("Value", GetType(String))
        dt.Columns.Add("Inches", GetType(String))
        dt.Columns.Add("Centimeter", GetType(String))
        For F As Integer = 0 To Lanes - 2
            Dim dr As DataRow = dsRightToLeft.Tables("System").NewRow
            dr("Lanes") = GridProperty(F)
            dr("Value") = ""
            dr("Inches") = ""
            dr("Centimeter") = ""
            dsRightToLeft.Tables("System").Rows.Add(dr)
        Next

        grdRightToLeft.DataSource = dsRightToLeft.Tables("System")
        SetGridSettings(grdRightToLeft.Sheets(0))
    End Sub

    Private Sub mOmron_ComError(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        ' A communication error cancels a pending right-to-left send by clearing the flag, so the
        ' next D8969 reply refreshes the grid again.
        Write_RightToLeft = False
        doBalloon("Check Connections.", 3)
    End Sub

    Private Sub mOmron_DataReceived(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        Select Case e.PlcAddress
            '
            '  NUMBER OF SENSOR-SENSOR SEGMENTS TO SHOW IN LEFT TO RIGHT GRID
            Case "D23304"         ' HOLDS NUMBER OF LANES IN THIS MACHINE
                ' e.Values(0) is converted to Integer on assignment, and the count is also kept as
                ' text in My.Settings.Lanes.
                Lanes = e.Values(0)  'GET NUMBER OF LANES
                My.Settings.Lanes = Lanes.ToString
                My.Settings.Save()
                ' Both grids get their rows only here, so reads and sends need this reply first.
                SetLeftToRightGrid()
                SetRightToLeftGrid()
                Exit Sub

            Case "D8880"       ' CONFIRM THAT THE Left To Right Sensor to Sensor Adjustments are set to ZERO
                ' Word W of the 90 read fills row W for W up to Lanes - 2, and later words are
                ' ignored. Each row gets the pulses, pulses × 0.31 in Inches, and that × 2.54
                ' rounded to 2 places in Centimeter: 100 pulses shows 31 and 78.74.
                For W As Integer = 0 To Lanes - 2
                    Dim iValue As Integer = e.Values(W)
                    dsLeftToRight.Tables("System").Rows(W).Item(1) = iValue.ToString  ' PULSE DATA
                    dsLeftToRight.Tables("System").Rows(W).Item(2) = CStr(iValue * 0.31)
                    dsLeftToRight.Tables("System").Rows(W).Item(3) = FormatNumber(iValue * 0.31 * 2.54, 2).ToString
                Next
                RaiseEvent ReadDone("D8880")
            ' The right-to-left values live in the same 90 words, in reverse lane order. With the
            ' send flag set, Step7 keeps them in reverse order, as the grid rows are, for the send
            ' that follows; otherwise the grid is filled from the reversed copy.
            Case "D8969"       ' READ STEP #7 GLOBAL VALUES FOR ALL LANES. 
                ' All 90 words are kept, because the reversal below needs the whole block to bring
                ' the last word to index 0.
                Dim iTempArr(89) As String
                For W As Integer = 0 To 89
                    iTempArr(W) = e.Values(W)
                    If Write_RightToLeft Then   ' CURRENT LANE STEP7 VALUE SHOULD BE STORED IN ITS PROPER (RIGHT TO LEFT != ARRAY POSITION
                        ' For example, word 0 goes to Step7(89) and word 89 to Step7(0), the
                        ' position of grid row 0.
                        Step7(89 - W) = CInt(e.Values(W)).ToString
                    End If
                Next

                If Not Write_RightToLeft Then   ' IF WE ARE IN WRITE MODE,WE WILL WRITE FROM THE ARRAY, WHICH HOLDS CORRECTLY ORGANIZED RIGHT TO LEFT STEP #7 VALUES
                    ' After the reversal, index W holds word 89 - W, so with Lanes = 4 the rows
                    ' "4-3", "3-2" and "2-1" show words 89, 88 and 87.
                    Array.Reverse(iTempArr)
                    For W As Integer = 0 To Lanes - 2
                        Dim iValue As Integer = CInt(iTempArr(W))
                        dsRightToLeft.Tables("System").Rows(W).Item(1) = CInt(iTempArr(W)).ToString  ' PULSE DATA
                        dsRightToLeft.Tables("System").Rows(W).Item(2) = CStr(iValue * 0.31)
                        dsRightToLeft.Tables("System").Rows(W).Item(3) = FormatNumber(iValue * 0.31 * 2.54, 2).ToString
                    Next
                End If
                ' Raised in both modes; the ReadDone handler chooses between refreshing the grid
                ' and writing.
                RaiseEvent ReadDone("D8969")
        End Select
    End Sub

    ''' <summary>
    ''' Second stage of each read, run when the DataSet already holds the reply. It rebinds the grid
    ''' and shows row 0 in the labels. It enables navigation and the send, save and delete menus for
    ''' the direction just read only. It also turns off capping and rail adjustment until one is
    ''' chosen again.
    ''' </summary>
    Private Sub StandardLaneToLane_ReadDone(ByVal Address As String) Handles Me.ReadDone
        Select Case Address
            Case "D8880"
                grdLefttoRight.DataSource = dsLeftToRight.Tables("System")
                grdLefttoRight.ActiveSheet.ActiveRowIndex = 0
                SetGridSettings(grdLefttoRight.ActiveSheet)
                SelectRow(0, grdLefttoRight)
                ' A non-numeric Value in row 0 makes SetValuesFromGrid clear the table and report
                ' a bad file.
                SetValuesFromGrid(grdLefttoRight)
                grdLefttoRight.Enabled = True
                btnNext.Enabled = True
                btnPrevious.Enabled = True
                mnuSendLeftToRight.Enabled = True
                mnuSendRightToLeft.Enabled = False
                mnuSaveLeftToRight.Enabled = True
                mnuSaveRightToLeft.Enabled = False
                mnuDeleteLeftToRight.Enabled = True
                mnuDeleteRightToLeft.Enabled = False
                btnAdjustCapping.BackColor = Color.Transparent
                btnAdjustRail.BackColor = Color.Transparent
                btnMinus1.Enabled = False
                btnMinus10.Enabled = False
                btnPlus1.Enabled = False
                btnPlus10.Enabled = False
                grdLefttoRight.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Top)
                doBalloon("Read Complete!", 3)
            Case "D8969"
                ' While the send flag is set, the grid is left untouched so the operator's edits
                ' are what get written.
                If Not Write_RightToLeft Then
                    grdRightToLeft.DataSource = dsRightToLeft.Tables("System")
                    grdRightToLeft.ActiveSheet.ActiveRowIndex = 0
                    SetGridSettings(grdRightToLeft.ActiveSheet)

                    SelectRow(0, grdRightToLeft)
                    SetValuesFromGrid(grdRightToLeft)
                    grdRightToLeft.Enabled = True
                    btnNext.Enabled = True
                    btnPrevious.Enabled = True
                    mnuSendLeftToRight.Enabled = False
                    mnuSendRightToLeft.Enabled = True
                    mnuSaveLeftToRight.Enabled = False
                    mnuSaveRightToLeft.Enabled = True
                    mnuDeleteLeftToRight.Enabled = False
                    mnuDeleteRightToLeft.Enabled = True
                    btnAdjustCapping.BackColor = Color.Transparent
                    btnAdjustRail.BackColor = Color.Transparent
                    btnMinus1.Enabled = False
                    btnMinus10.Enabled = False
                    btnPlus1.Enabled = False
                    btnPlus10.Enabled = False
                    grdRightToLeft.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Top)
                    doBalloon("Read Complete!", 3)
                End If
                ' Send path for right to left. Step7 was just filled from the PLC in
                ' mOmron_DataReceived, last word first. Its first rows are overwritten from the
                ' grid, then the whole array is reversed so grid row 0 goes back to the last word,
                ' matching the read, and every other word goes back to its own place.
                If Write_RightToLeft Then
                    Dim val As String
                    ' Grid row W lands in Step7(W). With Lanes = 4, rows 0 to 2 replace the words
                    ' 89, 88 and 87 that were read, and after the reversal they go out as words
                    ' 89, 88 and 87 again.
                    For W As Integer = 0 To grdRightToLeft.ActiveSheet.Rows.Count - 1
                        val = grdRightToLeft.ActiveSheet.GetText(W, 1).ToString
                        Step7(W) = val      ' STORE IN Step7 ARRAY
                    Next
                    Array.Reverse(Step7)    ' SEND AS Left to RIGHT
                    ' All 90 words from D8969 on are written, not only the lanes shown.
                    Dim dest As New OmronPlcAddress("D8969", Step7.Length)
                    mOmron.WriteData(dest, Step7)
                    ' WriteDone follows the WriteData call directly; its handler clears
                    ' Write_RightToLeft and shows the completion balloon.
                    RaiseEvent WriteDone("D8969")
                End If
        End Select
    End Sub

#Region " Read and Send Values from GridS"

    ''' <summary>
    ''' Reads 90 words from D8880, and mOmron_DataReceived and ReadDone finish the job. The grid
    ''' needs rows from the D23304 reply first.
    ''' </summary>
    Private Sub mnuReadLeftToRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReadLeftToRight.Click
        mOmron.ReadAny("D8880", 90)
    End Sub

    Private Sub mnuReadRightToLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReadRightToLeft.Click
        ' Same as the left-to-right read, for the 90 words from D8969.
        mOmron.ReadAny("D8969", 90)
    End Sub

    ''' <summary>
    ''' Sends only the grid's rows, in grid order from D8880 upward, without reading the block
    ''' first: row 0 goes to D8880, row 1 to the next word, and so on. Only a No answer to the
    ''' question cancels.
    ''' </summary>
    Private Sub mnuSendLeftToRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSendLeftToRight.Click
        If DoQuestionBalloon("SEND Left To Right Global settings?", "OK") = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Step7 is resized to exactly the row count, so with Lanes = 4 it holds 3 values and 3
        ' words are written.
        arrCnt = grdLefttoRight.ActiveSheet.Rows.Count - 1
        ReDim Step7(arrCnt)
        For C As Integer = 0 To arrCnt
            Step7(C) = grdLefttoRight.ActiveSheet.GetText(C, 1)
        Next

        Dim dest As New OmronPlcAddress("D8880", Step7.Length)
        mOmron.WriteData(dest, Step7)
        ' Raised straight after WriteData, only to show the completion balloon.
        RaiseEvent WriteDone("D8880")
    End Sub

    ''' <summary>
    ''' Sends right to left in two phases. First the whole 90-word block is read, then the ReadDone
    ''' handler writes the block back with the grid rows merged in.
    ''' </summary>
    Private Sub mnuSendRightToLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSendRightToLeft.Click
        If DoQuestionBalloon("SEND Right To Left Global settings?", "OK") = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Resizes to the full block, since a left-to-right send may have shrunk Step7 to the row
        ' count.
        ReDim Step7(89)  ' hard codes with three or more lanes

        ' This flag sends the D8969 reply to the write branch instead of refreshing the grid. It
        ' is cleared in StandardLaneToLane_WriteDone, or by a communication error, so while it
        ' stays set, right-to-left reads do not reach the grid.
        Write_RightToLeft = True
        mOmron.ReadAny("D8969", 90)
    End Sub

    ''' <summary>
    ''' Completion of the sends. Clearing Write_RightToLeft here ends the send phase, so later D8969
    ''' replies refresh the grid; D9149 has no handling.
    ''' </summary>
    Private Sub StandardLaneToLane_WriteDone(ByVal Address As String) Handles Me.WriteDone
        Select Case Address
            Case "D8880"
                doBalloon("Send Left To Right Complete!", 3)
            Case "D8969"
                Write_RightToLeft = False
                doBalloon("Send Right To Left Complete!", 3)
            Case "D9149"
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Shows the active row in the labels: start and end lane from the "a-b" text in column 0,
    ''' pulses from column 1, and inches and centimetres recomputed from the pulses (× 0.31, then ×
    ''' 2.54). Any failure, such as lane text without "-" or an empty or non-numeric value, is
    ''' treated as a bad pattern file. The table's rows are cleared, its columns kept, and the empty
    ''' table rebound.
    ''' </summary>
    Private Sub SetValuesFromGrid(ByVal grd As FarPoint.Win.Spread.FpSpread)
        Try
            Dim rIndex As Integer = grd.ActiveSheet.ActiveRowIndex
            lblStartLane.Text = GetStartLane(grd.ActiveSheet.GetText(rIndex, 0))
            lblEndLane.Text = GetEndLane(grd.ActiveSheet.GetText(rIndex, 0))
            lblStep7Value.Text = grd.ActiveSheet.GetText(rIndex, 1)
            lblStep7ValueInches.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(rIndex, 1)) * 0.31, 2)
            lblStep7ValueCent.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(rIndex, 1)) * 0.31 * 2.54, 2)
        Catch ex As Exception
            doBalloon("This is Not a Lane To  Lane File!", 4)
            If grd Is grdLefttoRight Then
                dsLeftToRight.Tables("System").Clear()
                grd.DataSource = dsLeftToRight.Tables("System")
                SetGridSettings(grd.Sheets(0))
            End If
            If grd Is grdRightToLeft Then
                dsRightToLeft.Tables("System").Clear()
                grd.DataSource = dsRightToLeft.Tables("System")
                SetGridSettings(grd.Sheets(0))
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Returns the text before the first "-". The loop runs IndexOf("-") + 1 times starting from
    ''' -1, leaving cntr equal to that index, so "10-11" gives index 2 and "10". Without a "-", cntr
    ''' stays -1 and Substring throws, which SetValuesFromGrid catches.
    ''' </summary>
    Private Function GetStartLane(ByVal SelectedLanes As String) As String
        Dim cntr As Integer = -1
        For W As Integer = 0 To SelectedLanes.IndexOf("-")
            cntr += 1
        Next
        Return SelectedLanes.Substring(0, cntr)
    End Function

    ''' <summary>
    ''' Returns the text after the first "-". The loop counts the characters after it: in "10-11"
    ''' the dash is at 2, indexes 3 and 4 are counted, and Substring(3, 2) gives "11".
    ''' </summary>
    Private Function GetEndLane(ByVal SelectedLanes As String) As String
        Dim cntr As Integer = 0
        For W As Integer = SelectedLanes.IndexOf("-") + 1 To SelectedLanes.Length - 1
            cntr += 1
        Next
        Return SelectedLanes.Substring(SelectedLanes.IndexOf("-") + 1, cntr)
    End Function

#Region " Move Next and Previous and Set Selected Cell by Changing Rows"

    ''' <summary>
    ''' Selecting in either grid updates the labels from that grid's active row.
    ''' </summary>
    Private Sub grdLeftToRight_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles grdLefttoRight.SelectionChanged
        SetValuesFromGrid(grdLefttoRight)
    End Sub

    Private Sub grdRightToLeft_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles grdRightToLeft.SelectionChanged
        SetValuesFromGrid(grdRightToLeft)
    End Sub

    ''' <summary>
    ''' Next and Previous act on whichever direction button is LightYellow; with neither selected,
    ''' they do nothing.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If btnLeftToRight.BackColor = Color.LightYellow Then
            GoNext(grdLefttoRight)
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            GoNext(grdRightToLeft)
        End If
    End Sub

    ''' <summary>
    ''' Moves the active row down one and scrolls it to the top; on the last row nothing happens.
    ''' </summary>
    Private Sub GoNext(ByVal grd As FarPoint.Win.Spread.FpSpread)
        Dim mxR As Integer = grd.ActiveSheet.Rows.Count - 1
        Dim ActiveRow As Integer = grd.ActiveSheet.ActiveRowIndex
        If ActiveRow <> mxR Then
            ActiveRow += 1
            grd.ActiveSheet.ActiveRowIndex = ActiveRow
            SelectRow(ActiveRow, grd)
            SetValuesFromGrid(grd)
            grd.ShowRow(0, ActiveRow, FarPoint.Win.Spread.VerticalPosition.Top)
        End If
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        If btnLeftToRight.BackColor = Color.LightYellow Then
            GoPrevious(grdLefttoRight)
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            GoPrevious(grdRightToLeft)
        End If
    End Sub

    ''' <summary>
    ''' Mirror of GoNext that stops at row 0.
    ''' </summary>
    Private Sub GoPrevious(ByVal grd As FarPoint.Win.Spread.FpSpread)
        Dim ActiveRow As Integer = grd.ActiveSheet.ActiveRowIndex
        If ActiveRow <> 0 Then
            ActiveRow -= 1
            grd.ActiveSheet.ActiveRowIndex = ActiveRow
            SelectRow(ActiveRow, grd)
            SetValuesFromGrid(grd)
            grd.ShowRow(0, ActiveRow, FarPoint.Win.Spread.VerticalPosition.Top)
        End If
    End Sub

    ''' <summary>
    ''' Selects the whole of row rIndex across every column of the first sheet.
    ''' </summary>
    Private Sub SelectRow(ByVal rIndex As Integer, ByVal grd As FarPoint.Win.Spread.FpSpread)
        grd.ActiveSheet.Models.Selection.SetSelection(rIndex, 0, 1, grd.Sheets(0).Columns.Count)
    End Sub

#End Region

#Region " Plus and Minus Adjustment Buttons"

    ''' <summary>
    ''' The four step buttons dispatch the same way. The highlighted direction picks the grid and
    ''' DataSet, and the highlighted adjust button picks the starting row: 0 for capping, 1 for
    ''' rail. The buttons differ only in the sign and size of the step.
    ''' </summary>
    Private Sub btnMinus10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus10.Click

        If btnLeftToRight.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then
                IncDecValues(0, 7, -10, grdLefttoRight, dsLeftToRight)
            End If
            If btnAdjustRail.BackColor = Color.LightYellow Then
                IncDecValues(1, 7, -10, grdLefttoRight, dsLeftToRight)
            End If
        End If

        If btnRightToLeft.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then
                IncDecValues(0, 7, -10, grdRightToLeft, dsRightToLeft)
            End If
            If btnAdjustRail.BackColor = Color.LightYellow Then
                IncDecValues(1, 7, -10, grdRightToLeft, dsRightToLeft)
            End If
        End If
    End Sub

    Private Sub btnPlus10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus10.Click

        If btnLeftToRight.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then
                IncDecValues(0, 7, 10, grdLefttoRight, dsLeftToRight)
            End If
            If btnAdjustRail.BackColor = Color.LightYellow Then
                IncDecValues(1, 7, 10, grdLefttoRight, dsLeftToRight)
            End If
        End If

        If btnRightToLeft.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then
                IncDecValues(0, 7, 10, grdRightToLeft, dsRightToLeft)
            End If
            If btnAdjustRail.BackColor = Color.LightYellow Then
                IncDecValues(1, 7, 10, grdRightToLeft, dsRightToLeft)
            End If
        End If
    End Sub

    Private Sub btnMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus1.Click

        If btnLeftToRight.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then
                IncDecValues(0, 7, -1, grdLefttoRight, dsLeftToRight)
            End If
            If btnAdjustRail.BackColor = Color.LightYellow Then
                IncDecValues(1, 7, -1, grdLefttoRight, dsLeftToRight)
            End If
        End If

        If btnRightToLeft.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then
                IncDecValues(0, 7, -1, grdRightToLeft, dsRightToLeft)
            End If
            If btnAdjustRail.BackColor = Color.LightYellow Then
                IncDecValues(1, 7, -1, grdRightToLeft, dsRightToLeft)
            End If
        End If
    End Sub

    Private Sub btnPlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus1.Click

        If btnLeftToRight.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then
                IncDecValues(0, 7, 1, grdLefttoRight, dsLeftToRight)
            End If
            If btnAdjustRail.BackColor = Color.LightYellow Then
                IncDecValues(1, 7, 1, grdLefttoRight, dsLeftToRight)
            End If
        End If

        If btnRightToLeft.BackColor = Color.LightYellow Then
            If btnAdjustCapping.BackColor = Color.LightYellow Then
                IncDecValues(0, 7, 1, grdRightToLeft, dsRightToLeft)
            End If
            If btnAdjustRail.BackColor = Color.LightYellow Then
                IncDecValues(1, 7, 1, grdRightToLeft, dsRightToLeft)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies a step to one alternating set of rows. It reads the pulses in row rIndex and adds
    ''' Direction. If the sum is within 40 to 365, it writes that sum to rows rIndex, rIndex + 2 and
    ''' so on, so every even or every odd row takes the same new value. For example, row 0 holds 100
    ''' and row 2 holds 120; Plus 10 sets rows 0, 2 and 4 to 110.
    ''' </summary>
    Private Sub IncDecValues(ByVal rIndex As Integer, ByVal nstep As Integer, ByVal Direction As Integer, ByVal grd As FarPoint.Win.Spread.FpSpread, ByVal ds As DataSet)

        Dim LongCenterPos As Integer = 365  '365 PULSES IS LONG CENTER   . SAVE FOR FUTURE USE
        Dim ShortCenterPos As Integer = 40
        Dim ThisPulses As Integer = 0
        Dim rr As Integer = 0
        Select Case nstep
            Case 7
                ThisPulses = grd.Sheets(0).GetText(rIndex, 1)
                ThisPulses += Direction
                ' The limits apply to the new value: 360 plus 10 gives 370 and is refused, and the
                ' grid stays unchanged.
                If ThisPulses < ShortCenterPos OrElse ThisPulses > LongCenterPos Then
                    Exit Sub
                End If

                ' Row 0 starts the even rows; any other rIndex writes the odd rows starting from
                ' row 1.
                If rIndex = 0 Then
                    For rx As Integer = 0 To grd.Sheets(0).Rows.Count - 1
                        grd.Sheets(0).SetText(rr, 1, ThisPulses.ToString)
                        grd.Sheets(0).SetText(rr, 2, CStr(ThisPulses * 0.31))
                        grd.Sheets(0).SetText(rr, 3, FormatNumber(ThisPulses * 0.31 * 2.54, 2))
                        ' The loop stops once rr passes the last row, so the loop counter only
                        ' bounds the number of passes.
                        rr += 2
                        If rr > grd.Sheets(0).Rows.Count - 1 Then
                            Exit For
                        End If
                    Next
                Else
                    rr = 1
                    For F As Integer = 1 To grd.Sheets(0).Rows.Count - 1
                        grd.Sheets(0).SetText(rr, 1, ThisPulses.ToString)
                        grd.Sheets(0).SetText(rr, 2, CStr(ThisPulses * 0.31))
                        grd.Sheets(0).SetText(rr, 3, FormatNumber(ThisPulses * 0.31 * 2.54, 2))
                        rr += 2
                        If rr > grd.Sheets(0).Rows.Count - 1 Then
                            Exit For
                        End If
                    Next
                End If
                ' The labels read row rIndex, which holds the new value, so they match what was
                ' just written.
                lblStep7Value.Text = grd.ActiveSheet.GetText(rIndex, 1)
                lblStep7ValueInches.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(rIndex, 2)), 2)
                lblStep7ValueCent.Text = FormatNumber(CDbl(grd.ActiveSheet.GetText(rIndex, 3)), 2)
        End Select
    End Sub


#End Region

    ''' <summary>
    ''' Reports 7 while lblStep7 is highlighted by an adjust button, and -1 otherwise.
    ''' </summary>
    Private Function GetStep() As Integer
        If lblStep7.BackColor = Color.LightYellow Then
            Return 7
        Else
            Return -1
        End If
    End Function

#Region "Delete Opened File"

    ''' <summary>
    ''' Lets the operator pick one XML file in the LR folder and deletes it; an empty FilePath
    ''' deletes nothing, and the grid keeps its rows.
    ''' </summary>
    Private Sub mnuDeleteLeftToRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteLeftToRight.Click
        Dim PatternList As New PatternList(AppPath() & "GlobalSkipLaneToLaneLR", "xml")
        PatternList.ShowDialog()
        If Not PatternList.FilePath = "" Then
            File.Delete(PatternList.FilePath)
        End If
    End Sub

    Private Sub mnuDeleteRightToLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteRightToLeft.Click
        Dim PatternList As New PatternList(AppPath() & "GlobalSkipLaneToLaneRL", "xml")
        PatternList.ShowDialog()
        If Not PatternList.FilePath = "" Then
            File.Delete(PatternList.FilePath)
        End If
    End Sub

#End Region

#Region "Open Skip Pattern from XML File"

    ''' <summary>
    ''' Opens a saved left-to-right pattern chosen from the LR folder; an empty FilePath does
    ''' nothing.
    ''' </summary>
    Private Sub mnuOpenLeftToRightFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenLeftToRightFile.Click
        Dim PatternList As New PatternList(AppPath() & "GlobalSkipLaneToLaneLR", "xml")
        PatternList.ShowDialog()
        If Not PatternList.FilePath = "" Then
            OpenPatternFromFile(PatternList.FilePath, "L")
        End If
    End Sub

    Private Sub mnuOpenRightToLeftFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenRightToLeftFile.Click
        Dim PatternList As New PatternList(AppPath() & "GlobalSkipLaneToLaneRL", "xml")
        PatternList.ShowDialog()
        If Not PatternList.FilePath = "" Then
            OpenPatternFromFile(PatternList.FilePath, "R")
        End If
    End Sub

#End Region

#Region "Save Skip Pattern to XML File"

    Private Sub SaveLeftToRight(ByVal FilePath As String)
        ' Writes the whole DataSet as XML, including the System table's current rows;
        ' OpenPatternFromFile reads it back.
        dsLeftToRight.WriteXml(FilePath)
    End Sub

    Private Sub SaveRightToLeft(ByVal FilePath As String)
        dsRightToLeft.WriteXml(FilePath)
    End Sub

#End Region

#Region " Open Pattern"

    ''' <summary>
    ''' Reads a pattern file into ds with DTD processing prohibited, so a file containing a DTD
    ''' makes the reader throw an XmlException, and with no resolver for external references.
    ''' Exceptions are caught neither here nor by its callers.
    ''' </summary>
    Private Sub ReadPatternXml(ByVal ds As DataSet, ByVal Path As String)
        Dim settings As New System.Xml.XmlReaderSettings()
        settings.DtdProcessing = System.Xml.DtdProcessing.Prohibit
        settings.XmlResolver = Nothing
        Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(Path, settings)
            ds.ReadXml(reader)
        End Using
    End Sub

    ''' <summary>
    ''' Clears the existing table, if the lane count has made one, and reads the file into the same
    ''' DataSet, so rows for a table named "System" land in the bound table. Rows without a lane
    ''' text containing "-" or a numeric value end in SetValuesFromGrid's bad-file path.
    ''' </summary>
    Private Sub OpenPatternFromFile(ByVal Path As String, ByVal LeftOrRight As String)
        Select Case LeftOrRight
            Case "L"
                dsLeftToRight.Clear()
                ReadPatternXml(dsLeftToRight, Path)
                grdLefttoRight.DataSource = dsLeftToRight.Tables("System")
                SetGridSettings(grdLefttoRight.Sheets(0))
                ' From here the steps match a completed read: row 0 is selected and shown,
                ' navigation is on, only this direction's send, save and delete menus are enabled,
                ' and adjustment is off.
                grdLefttoRight.ActiveSheet.ActiveRowIndex = 0
                SelectRow(0, grdLefttoRight)
                SetValuesFromGrid(grdLefttoRight)
                grdLefttoRight.Enabled = True
                btnNext.Enabled = True
                btnPrevious.Enabled = True
                mnuSendLeftToRight.Enabled = True
                mnuSendRightToLeft.Enabled = False
                mnuSaveLeftToRight.Enabled = True
                mnuSaveRightToLeft.Enabled = False
                mnuDeleteLeftToRight.Enabled = True
                mnuDeleteRightToLeft.Enabled = False
                btnAdjustCapping.BackColor = Color.Transparent
                btnAdjustRail.BackColor = Color.Transparent
                btnMinus1.Enabled = False
                btnMinus10.Enabled = False
                btnPlus1.Enabled = False
                btnPlus10.Enabled = False
            Case "R"
                dsRightToLeft.Clear()
                ReadPatternXml(dsRightToLeft, Path)
                grdRightToLeft.DataSource = dsRightToLeft.Tables("System")
                SetGridSettings(grdRightToLeft.Sheets(0))
                grdRightToLeft.ActiveSheet.ActiveRowIndex = 0
                SelectRow(0, grdRightToLeft)
                SetValuesFromGrid(grdRightToLeft)
                grdRightToLeft.Enabled = True
                btnNext.Enabled = True
                btnPrevious.Enabled = True
                mnuSendLeftToRight.Enabled = False
                mnuSendRightToLeft.Enabled = True
                mnuSaveLeftToRight.Enabled = False
                mnuSaveRightToLeft.Enabled = True
                mnuDeleteLeftToRight.Enabled = False
                mnuDeleteRightToLeft.Enabled = True
                btnAdjustCapping.BackColor = Color.Transparent
                btnAdjustRail.BackColor = Color.Transparent
                btnMinus1.Enabled = False
                btnMinus10.Enabled = False
                btnPlus1.Enabled = False
                btnPlus10.Enabled = False
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Selects left to right. The two direction buttons' colors are the mode flags the other
    ''' handlers test, so they are always set opposite. Open, read and delete are enabled for this
    ''' direction only, any capping or rail choice is dropped, and the step buttons are disabled.
    ''' </summary>
    Private Sub btnLeftToRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeftToRight.Click
        btnLeftToRight.BackColor = Color.LightYellow
        btnLeftToRight.ForeColor = Color.Black
        btnRightToLeft.BackColor = Color.Transparent
        btnRightToLeft.ForeColor = Color.White

        mnuOpenLeftToRightFile.Enabled = True
        mnuOpenRightToLeftFile.Enabled = False
        mnuReadLeftToRight.Enabled = True
        mnuReadRightToLeft.Enabled = False
        mnuDeleteLeftToRight.Enabled = True
        mnuDeleteRightToLeft.Enabled = False

        btnAdjustCapping.BackColor = Color.Transparent
        btnAdjustRail.BackColor = Color.Transparent

        btnPlus1.Enabled = False
        btnPlus10.Enabled = False
        btnMinus1.Enabled = False
        btnMinus10.Enabled = False

        ' A non-empty Value in row 0 means a read or file open has filled this grid, so send, save
        ' and delete are offered and row 0 ends up in the labels. An empty one disables them all
        ' and unhighlights the step 7 labels.
        If grdLefttoRight.ActiveSheet.GetText(0, 1) <> "" Then
            SetValuesFromGrid(grdLefttoRight)
            mnuSendLeftToRight.Enabled = True
            mnuSendRightToLeft.Enabled = False
            mnuSaveLeftToRight.Enabled = True
            mnuSaveRightToLeft.Enabled = False
            mnuDeleteLeftToRight.Enabled = True
            mnuDeleteRightToLeft.Enabled = False
            grdLefttoRight.ActiveSheet.ActiveRowIndex = 0
            SelectRow(0, grdLefttoRight)
            SetValuesFromGrid(grdLefttoRight)
        Else
            mnuSendLeftToRight.Enabled = False
            mnuSendRightToLeft.Enabled = False
            mnuSaveLeftToRight.Enabled = False
            mnuSaveRightToLeft.Enabled = False
            mnuDeleteLeftToRight.Enabled = False
            mnuDeleteRightToLeft.Enabled = False
            lblStep7.BackColor = Color.Transparent
            lblStep7.ForeColor = Color.White
            lblStep7Value.BackColor = Color.Transparent
            lblStep7Value.ForeColor = Color.White
        End If
        ' Only the chosen direction's grid is visible.
        grdLefttoRight.Visible = True
        grdRightToLeft.Visible = False
    End Sub

    ''' <summary>
    ''' Mirror of btnLeftToRight_Click, for right to left.
    ''' </summary>
    Private Sub btnRightToLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRightToLeft.Click
        btnLeftToRight.BackColor = Color.Transparent
        btnLeftToRight.ForeColor = Color.White

        btnRightToLeft.BackColor = Color.LightYellow
        btnRightToLeft.ForeColor = Color.Black

        mnuOpenLeftToRightFile.Enabled = False
        mnuOpenRightToLeftFile.Enabled = True
        mnuReadLeftToRight.Enabled = False
        mnuReadRightToLeft.Enabled = True
        mnuDeleteLeftToRight.Enabled = False
        mnuDeleteRightToLeft.Enabled = True

        btnAdjustCapping.BackColor = Color.Transparent
        btnAdjustRail.BackColor = Color.Transparent
        btnPlus1.Enabled = False
        btnPlus10.Enabled = False
        btnMinus1.Enabled = False
        btnMinus10.Enabled = False

        If grdRightToLeft.ActiveSheet.GetText(0, 1) <> "" Then
            SetValuesFromGrid(grdRightToLeft)
            mnuSendLeftToRight.Enabled = False
            mnuSendRightToLeft.Enabled = True
            mnuSaveLeftToRight.Enabled = False
            mnuSaveRightToLeft.Enabled = True
            mnuDeleteLeftToRight.Enabled = False
            mnuDeleteRightToLeft.Enabled = True
            grdRightToLeft.ActiveSheet.ActiveRowIndex = 0
            SelectRow(0, grdRightToLeft)
            SetValuesFromGrid(grdRightToLeft)
        Else
            mnuSendLeftToRight.Enabled = False
            mnuSendRightToLeft.Enabled = False
            mnuSaveLeftToRight.Enabled = False
            mnuSaveRightToLeft.Enabled = False
            mnuDeleteLeftToRight.Enabled = False
            mnuDeleteRightToLeft.Enabled = False
            lblStep7.BackColor = Color.Transparent
            lblStep7.ForeColor = Color.White
            lblStep7Value.BackColor = Color.Transparent
            lblStep7Value.ForeColor = Color.White
        End If
        grdLefttoRight.Visible = False
        grdRightToLeft.Visible = True
    End Sub

#Region "Save as XML File"

    ''' <summary>
    ''' Saves into the LR folder under the name SaveBox returns; an empty name writes nothing, and
    ''' no extension is added here.
    ''' </summary>
    Private Sub mnuSaveLeftToRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveLeftToRight.Click
        Dim Save As New SaveBox(True, False)
        Save.ShowDialog()
        If Not Save.FileName = "" Then
            Dim fileName As String = Save.FileName
            SaveLeftToRight(AppPath() & "GlobalSkipLaneToLaneLR\" & fileName)
        End If
    End Sub

    ''' <summary>
    ''' Same as the left-to-right save, into the RL folder.
    ''' </summary>
    Private Sub mnuSaveRightToLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveRightToLeft.Click
        Dim Save As New SaveBox(False, False)
        Save.ShowDialog()
        If Not Save.FileName = "" Then
            Dim fileName As String = Save.FileName
            SaveRightToLeft(AppPath() & "GlobalSkipLaneToLaneRL\" & fileName)
        End If
    End Sub

#End Region

#Region "Soft Select Step7"

    ''' <summary>
    ''' Chooses capping. It enables the step buttons and makes row 0 the active row, so the step
    ''' buttons call IncDecValues with rIndex 0 and edit the even rows. Before a read or file open
    ''' the grid is disabled and the Exit Sub leaves everything unchanged. Any exception is
    ''' swallowed.
    ''' </summary>
    Private Sub btnAdjustCapping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdjustCapping.Click
        If btnLeftToRight.BackColor = Color.LightYellow Then
            Try
                If Not grdLefttoRight.Enabled Then
                    Exit Sub
                End If
                lblStep7.BackColor = Color.LightYellow
                lblStep7.ForeColor = Color.Black
                btnMinus1.Enabled = True
                btnMinus10.Enabled = True
                btnPlus1.Enabled = True
                btnPlus10.Enabled = True
                grdLefttoRight.ActiveSheet.ActiveRowIndex = 0
                grdLefttoRight.Sheets(0).AddSelection(0, 0, 1, 1)
                btnAdjustCapping.BackColor = Color.LightYellow
                btnAdjustCapping.ForeColor = Color.Black
                btnAdjustRail.BackColor = Color.Transparent
                btnAdjustRail.ForeColor = Color.White
                SetValuesFromGrid(grdLefttoRight)
            Catch ex As Exception
            End Try
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            Try
                If Not grdRightToLeft.Enabled Then
                    Exit Sub
                End If
                lblStep7.BackColor = Color.LightYellow
                lblStep7.ForeColor = Color.Black
                btnMinus1.Enabled = True
                btnMinus10.Enabled = True
                btnPlus1.Enabled = True
                btnPlus10.Enabled = True
                grdRightToLeft.ActiveSheet.ActiveRowIndex = 0
                grdRightToLeft.Sheets(0).AddSelection(0, 0, 1, 1)
                btnAdjustCapping.BackColor = Color.LightYellow
                btnAdjustCapping.ForeColor = Color.Black
                btnAdjustRail.BackColor = Color.Transparent
                btnAdjustRail.ForeColor = Color.White
                SetValuesFromGrid(grdRightToLeft)
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Chooses rail, the same as capping except that row 1 is active, so the step buttons edit the
    ''' odd rows through IncDecValues with rIndex 1.
    ''' </summary>
    Private Sub btnAdjustRail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdjustRail.Click
        If btnLeftToRight.BackColor = Color.LightYellow Then
            Try
                If Not grdLefttoRight.Enabled Then
                    Exit Sub
                End If
                lblStep7.BackColor = Color.LightYellow
                lblStep7.ForeColor = Color.Black
                btnMinus1.Enabled = True
                btnMinus10.Enabled = True
                btnPlus1.Enabled = True
                btnPlus10.Enabled = True
                grdLefttoRight.ActiveSheet.ActiveRowIndex = 1
                grdLefttoRight.Sheets(0).AddSelection(1, 0, 1, 1)
                btnAdjustCapping.BackColor = Color.Transparent
                btnAdjustCapping.ForeColor = Color.White
                btnAdjustRail.BackColor = Color.LightYellow
                btnAdjustRail.ForeColor = Color.Black
                SetValuesFromGrid(grdLefttoRight)
            Catch ex As Exception
            End Try
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            Try
                If Not grdRightToLeft.Enabled Then
                    Exit Sub
                End If
                lblStep7.BackColor = Color.LightYellow
                lblStep7.ForeColor = Color.Black
                btnMinus1.Enabled = True
                btnMinus10.Enabled = True
                btnPlus1.Enabled = True
                btnPlus10.Enabled = True
                grdRightToLeft.ActiveSheet.ActiveRowIndex = 1
                grdRightToLeft.Sheets(0).AddSelection(1, 0, 1, 1)
                btnAdjustCapping.BackColor = Color.Transparent
                btnAdjustCapping.ForeColor = Color.White
                btnAdjustRail.BackColor = Color.LightYellow
                btnAdjustRail.ForeColor = Color.Black
                SetValuesFromGrid(grdRightToLeft)
            Catch ex As Exception
            End Try
        End If
    End Sub
#End Region

End Class
