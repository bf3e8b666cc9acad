' Moves standard skip step settings between a PLC and two editable grids, one for each travel
' direction. A read first fetches the lane count from D23304, which rebuilds both grids with one
' row per adjacent lane pair. Four 90-word blocks are then read one after another: each
' DataReceived case fills one grid column and raises ReadDone, whose handler requests the next
' block and, after the fourth, binds and enables the grid. A send copies grid columns into the
' shared Step1, Step2, Step7 and Step8 arrays and chains four writes through WriteDone. The
' Write_RightToLeft flag is set for the length of a right-to-left send, and while it is set,
' right-to-left block data goes into the Step arrays rather than the grid.
Imports OmronDriver131.Omron
Imports OmronDriver131

Partial Public Class pStandardSkipping
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Left To Right Routines"
    ''' <summary>
    ''' Builds the left-to-right table with Lanes-1 rows, each labelled with a lane pair and holding
    ''' four empty step columns. With Lanes = 4 the labels are "1-2", "2-3" and "3-4". GridProperty
    ''' is also overwritten by SetRightToLeftGrid, so it holds whichever labels were built last.
    ''' </summary>
    Private Sub SetLeftToRightGrid()
        ' Clearing the tables first lets the "System" table be added again on every lane-count
        ' reply without a duplicate table name.
        dsLeftToRight.Tables.Clear()
        Dim col As Integer = 0
        For ctr = 0 To Lanes - 2
            col = ctr + 1
            GridProperty(ctr) = col & "-" & col + 1
        Next
        Dim tbPROD As DataTable = dsLeftToRight.Tables.Add("System")
        tbPROD.Columns.Add("Lanes", GetType(String))
        tbPROD.Columns.Add("Step1", GetType(String))
        tbPROD.Columns.Add("Step2", GetType(String))
        tbPROD.Columns.Add("Step7", GetType(String))
        tbPROD.Columns.Add("Step8", GetType(String))
        For x = 0 To Lanes - 2
            Dim SysRow As DataRow = dsLeftToRight.Tables("System").NewRow
            SysRow("Lanes") = GridProperty(x)
            SysRow("Step1") = ""
            SysRow("Step2") = ""
            SysRow("Step7") = ""
            SysRow("Step8") = ""
            dsLeftToRight.Tables("System").Rows.Add(SysRow)
        Next
        ' The grid binds to the table, and the column widths are applied again after binding.
        grdLeftToRight.DataSource = dsLeftToRight.Tables("System")
        SetGridSettings(grdLeftToRight.Sheets(0))
    End Sub
    ''' <summary>
    ''' Sets the lane label column and the four step columns to width 50. Callers pass the sheet
    ''' after each binding.
    ''' </summary>
    Private Sub SetGridSettings(ByVal g As FarPoint.Win.Spread.SheetView)
        g.Columns(0).Width = 50
        g.Columns(1).Width = 50
        g.Columns(2).Width = 50
        g.Columns(3).Width = 50
        g.Columns(4).Width = 50
    End Sub
    ''' <summary>
    ''' Mirrors SetLeftToRightGrid but with labels counting down. With Lanes = 4 the rows read
    ''' "4-3", "3-2" and "2-1".
    ''' </summary>
    Private Sub SetRightToLeftGrid()
        dsRightToLeft.Tables.Clear()
        Dim col As Integer = 0
        For ctr = 0 To Lanes - 2
            col = Lanes - ctr
            GridProperty(ctr) = col & "-" & col - 1
        Next
        Dim tbPROD As DataTable = dsRightToLeft.Tables.Add("System")
        tbPROD.Columns.Add("Lanes", GetType(String))
        tbPROD.Columns.Add("Step1", GetType(String))
        tbPROD.Columns.Add("Step2", GetType(String))
        tbPROD.Columns.Add("Step7", GetType(String))
        tbPROD.Columns.Add("Step8", GetType(String))
        For x = 0 To Lanes - 2
            Dim SysRow As DataRow = dsRightToLeft.Tables("System").NewRow
            SysRow("Lanes") = GridProperty(x)
            SysRow("Step1") = ""
            SysRow("Step2") = ""
            SysRow("Step7") = ""
            SysRow("Step8") = ""
            dsRightToLeft.Tables("System").Rows.Add(SysRow)
        Next
        grdRightToLeft.DataSource = dsRightToLeft.Tables("System")
        SetGridSettings(grdRightToLeft.Sheets(0))
    End Sub
#End Region


#Region "OMAPI Routines"
    ''' <summary>
    ''' The handler only shows a notice, so a read chain that is waiting on a reply stops here.
    ''' </summary>
    Private Sub mOmron_ComError(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        doBalloon("Disconnected Mode.", 3)
    End Sub
    ''' <summary>
    ''' Dispatches each reply by its start address.
    ''' </summary>
    Private Sub mOmron_DataReceived(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        Select Case e.PlcAddress
            ' The lane-count reply rebuilds both tables with Lanes-1 rows. The block cases below
            ' index those rows directly, so this reply has to be handled before any block reply.
            Case "D23304"
                Lanes = e.Values(0)
                SetLeftToRightGrid()
                SetRightToLeftGrid()
            ' For left-to-right blocks, word x of the block goes straight to row x, and only the
            ' first Lanes-1 of the 90 words are used. Each case raises ReadDone, so the next block
            ' is requested only after this one has arrived.
            Case "D7800" 'Left To Right Block 1
                For x = 0 To Lanes - 2
                    Dim SysRow As DataRow = dsLeftToRight.Tables("System").Rows(x)
                    SysRow(1) = CInt(e.Values(x)).ToString
                Next
                RaiseEvent ReadDone("D7800")
            Case "D7980" 'Left To Right Block 2
                For x = 0 To Lanes - 2
                    Dim SysRow As DataRow = dsLeftToRight.Tables("System").Rows(x)
                    SysRow(2) = CInt(e.Values(x)).ToString
                Next
                RaiseEvent ReadDone("D7980")
            Case "D8880"
                For x = 0 To Lanes - 2
                    Dim SysRow As DataRow = dsLeftToRight.Tables("System").Rows(x)
                    SysRow(3) = CInt(e.Values(x)).ToString
                Next
                RaiseEvent ReadDone("D8880")
            Case "D9060"
                For x = 0 To Lanes - 2
                    Dim SysRow As DataRow = dsLeftToRight.Tables("System").Rows(x)
                    SysRow(4) = CInt(e.Values(x)).ToString
                Next
                RaiseEvent ReadDone("D9060")
            ' Right-to-left blocks hold 90 words in reverse lane order. While a right-to-left send
            ' is running, the received words are stored in the Step arrays and the grid is left
            ' alone. Otherwise the 90 words are reversed so that row 0 takes the last word: with
            ' Lanes = 5, rows 0 to 3 ("5-4" down to "2-1") take words 89, 88, 87 and 86.
            Case "D7889" 'Right To Left Block 1
                Dim tmpStepData(89) As String
                For x = 0 To 89
                    tmpStepData(x) = e.Values(x)
                    If Write_RightToLeft Then
                        Step1(x) = CInt(e.Values(x)).ToString
                    End If
                Next
                If Not Write_RightToLeft Then
                    Array.Reverse(tmpStepData)
                    For x = 0 To Lanes - 2
                        Dim SysRow As DataRow = dsRightToLeft.Tables("System").Rows(x)
                        SysRow(1) = CInt(tmpStepData(x)).ToString
                    Next
                End If
                RaiseEvent ReadDone("D7889")
            Case "D8069" 'Right To Left Block 2
                Dim tmpStepData(89) As String
                For x = 0 To 89
                    tmpStepData(x) = e.Values(x)
                    If Write_RightToLeft Then
                        Step2(x) = CInt(e.Values(x)).ToString
                    End If
                Next
                If Not Write_RightToLeft Then
                    Array.Reverse(tmpStepData)
                    For x = 0 To Lanes - 2
                        Dim SysRow As DataRow = dsRightToLeft.Tables("System").Rows(x)
                        SysRow(2) = CInt(tmpStepData(x)).ToString
                    Next
                End If
                RaiseEvent ReadDone("D8069")
            Case "D8969" 'Right To Left Block 3
                Dim tmpStepData(89) As String
                For x = 0 To 89
                    tmpStepData(x) = e.Values(x)
                    If Write_RightToLeft Then
                        Step7(x) = CInt(e.Values(x)).ToString
                    End If
                Next
                If Not Write_RightToLeft Then
                    Array.Reverse(tmpStepData)
                    For x = 0 To Lanes - 2
                        Dim SysRow As DataRow = dsRightToLeft.Tables("System").Rows(x)
                        SysRow(3) = CInt(tmpStepData(x)).ToString
                    Next
                End If
                RaiseEvent ReadDone("D8969")
            Case "D9149"
                Dim tmpStepData(89) As String
                For x = 0 To 89
                    tmpStepData(x) = e.Values(x)
                    If Write_RightToLeft Then
                        Step8(x) = CInt(e.Values(x)).ToString
                    End If
                Next
                If Not Write_RightToLeft Then
                    Array.Reverse(tmpStepData)
                    For x = 0 To Lanes - 2
                        Dim SysRow As DataRow = dsRightToLeft.Tables("System").Rows(x)
                        SysRow(4) = CInt(tmpStepData(x)).ToString
                    Next
                End If
                RaiseEvent ReadDone("D9149")
        End Select
    End Sub
#End Region

#Region "Read Records"
    ''' <summary>
    ''' Drives the read chain by having each finished block request the next 90-word block. The
    ''' order is D7800, D7980, D8880, D9060 for left to right and D7889, D8069, D8969, D9149 for
    ''' right to left.
    ''' </summary>
    Private Sub StandardLaneToLane_ReadDone(ByVal Address As String) Handles Me.ReadDone
        Select Case Address
            Case "D7800"
                mOmron.ReadAny("D7980", 90)
            Case "D7980"
                mOmron.ReadAny("D8880", 90)
            Case "D8880"
                mOmron.ReadAny("D9060", 90)
            ' On the last left-to-right block the handler rebinds, selects row 0 and loads its
            ' values into the editor through SetValuesFromGrid. It enables the left-to-right send
            ' and save menus and disables the right-to-left ones, so a send goes with the grid
            ' that was just read.
            Case "D9060"
                grdLeftToRight.DataSource = dsLeftToRight.Tables("System")
                grdLeftToRight.ActiveSheet.ActiveRowIndex = 0
                SetGridSettings(grdLeftToRight.ActiveSheet)
                SelectRow(0, grdLeftToRight)
                SetValuesFromGrid(grdLeftToRight)
                grdLeftToRight.Enabled = True
                btnNext.Enabled = True
                btnPrevious.Enabled = True
                mnuSendLeftToRight.Enabled = True
                mnuSendRightToLeft.Enabled = False
                mnuSaveLeftToRight.Enabled = True
                mnuSaveRightToLeft.Enabled = False
                grdLeftToRight.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Top)
                doBalloon("Read Complete!", 3)
            Case "D7889"
                mOmron.ReadAny("D8069", 90)
            Case "D8069"
                mOmron.ReadAny("D8969", 90)
            Case "D8969"
                mOmron.ReadAny("D9149", 90)
            Case "D9149"
                ' During a right-to-left send the grid is not refreshed or re-enabled.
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
                    grdRightToLeft.ShowRow(0, 0, FarPoint.Win.Spread.VerticalPosition.Top)
                    doBalloon("Read Complete!", 3)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Requests the lane count before the first block, because the block replies depend on the
    ''' tables rebuilt by the D23304 reply.
    ''' </summary>
    Private Sub mnuReadLeftToRight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuReadLeftToRight.Click
        mOmron.ReadAny("D23304")
        mOmron.ReadAny("D7800", 90)
    End Sub
    ''' <summary>
    ''' Does the same for right to left, starting the block chain at D7889.
    ''' </summary>
    Private Sub mnuReadRightToLeft_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuReadRightToLeft.Click
        mOmron.ReadAny("D23304")
        mOmron.ReadAny("D7889", 90)
    End Sub
#End Region

#Region "Send / Save Records"
    ''' <summary>
    ''' After confirmation, copies each grid row's four step cells as text into the Step arrays and
    ''' writes D7800; the WriteDone handler then writes the other three blocks. The array length
    ''' equals the grid row count, so only Lanes-1 words per block are written.
    ''' </summary>
    Private Sub mnuSendLeftToRight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSendLeftToRight.Click
        Dim res As System.Windows.Forms.DialogResult

        res = DoQuestionBalloon("SEND Left To Right Standard Skip settings?", "OK")
        If res = Windows.Forms.DialogResult.No Then Exit Sub

        arrCnt = grdLeftToRight.ActiveSheet.Rows.Count - 1
        ReDim Step1(arrCnt)
        ReDim Step2(arrCnt)
        ReDim Step7(arrCnt)
        ReDim Step8(arrCnt)

        Dim axTmp2KeepZero As String
        For x = 0 To arrCnt
            Step1(x) = grdLeftToRight.ActiveSheet.GetText(x, 1)
            Step2(x) = grdLeftToRight.ActiveSheet.GetText(x, 2)
            axTmp2KeepZero = grdLeftToRight.ActiveSheet.GetText(x, 3)
            Step7(x) = CStr(axTmp2KeepZero)
            Step8(x) = grdLeftToRight.ActiveSheet.GetText(x, 4)
        Next
        Dim pD7800 As New OmronPlcAddress("D7800", Step1.Length)
        mOmron.WriteData(pD7800, Step1)
        ' RaiseEvent runs the WriteDone handler synchronously, and that handler raises WriteDone
        ' again, so all four writes are issued before this click handler returns.
        RaiseEvent WriteDone("D7800")
    End Sub
    ''' <summary>
    ''' Builds full 90-word blocks. Grid rows fill the first entries, the remaining entries get
    ''' defaults, and then each array is reversed to match the reversed layout read back in
    ''' DataReceived.
    ''' </summary>
    Private Sub mnuSendRightToLeft_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSendRightToLeft.Click
        Dim res As System.Windows.Forms.DialogResult

        res = DoQuestionBalloon("SEND Right To Left Standard Skip settings?", "OK")
        If res = Windows.Forms.DialogResult.No Then Exit Sub
        ' Stays set until the D9149 write step; meanwhile any right-to-left block reply goes into
        ' the Step arrays.
        Write_RightToLeft = True
        arrCnt = grdRightToLeft.ActiveSheet.Rows.Count - 1
        ReDim Step1(89)
        ReDim Step2(89)
        ReDim Step7(89)
        ReDim Step8(89)

        For x = 0 To 89
            If x <= grdRightToLeft.ActiveSheet.RowCount - 1 Then
                Step1(x) = grdRightToLeft.ActiveSheet.GetText(x, 1).ToString()
                Step2(x) = grdRightToLeft.ActiveSheet.GetText(x, 2).ToString()
                Step7(x) = grdRightToLeft.ActiveSheet.GetText(x, 3).ToString()
                Step8(x) = grdRightToLeft.ActiveSheet.GetText(x, 4).ToString()
            Else
                ' Defaults for entries past the last grid row depend on machine and model. For a
                ' machine other than Walker or Standard, these entries stay unset.
                Select Case mMachine
                    Case Machine.Walker, Machine.Standard
                        Select Case mModel
                            ' For the listed models, Step1 = 100, Step2 = 131 and Step8 = 131.
                            ' Step7 is 98 where IsOdd(x) is true and 113 otherwise. The numbers
                            ' are stored into the String arrays as text.
                            Case MachineAndModel.WalkerF22, MachineAndModel.WalkerF22A, MachineAndModel.WalkerF22B, MachineAndModel.WalkerF23, MachineAndModel.WalkerF23A, _
                                 MachineAndModel.WalkerF40, MachineAndModel.WalkerF41, MachineAndModel.WalkerF41A, MachineAndModel.WalkerF24, MachineAndModel.WalkerF42, _
                                 MachineAndModel.WalkerF25, MachineAndModel.WalkerF43, MachineAndModel.WalkerF26, MachineAndModel.WalkerF26A, MachineAndModel.WalkerF26B, _
                                 MachineAndModel.WalkerF43A, MachineAndModel.WalkerF26C, MachineAndModel.WalkerF44, MachineAndModel.WalkerF44A, _
                                 MachineAndModel.WalkerF27A, MachineAndModel.WalkerF45
                                Step1(x) = 100
                                Step2(x) = 131
                                If IsOdd(x) Then
                                    Step7(x) = 98
                                Else
                                    Step7(x) = 113
                                End If
                                Step8(x) = 131
                            ' All other Walker or Standard models get 200, 262, 200 and 262.
                            Case Else
                                Step1(x) = 200
                                Step2(x) = 262
                                Step7(x) = 200
                                Step8(x) = 262
                        End Select
                End Select
            End If
        Next
        ' After reversal, grid row 0 sits at index 89. With 4 grid rows, rows 0 to 3 go to indices
        ' 89 down to 86, and indices 0 to 85 hold the defaults.
        Array.Reverse(Step1)
        Array.Reverse(Step2)
        Array.Reverse(Step7)
        Array.Reverse(Step8)

        ' Written at D7889, the same address the right-to-left read starts from.
        Dim pD7880 As New OmronPlcAddress("D7889", Step1.Length)
        mOmron.WriteData(pD7880, Step1)
        RaiseEvent WriteDone("D7889")

    End Sub
    ''' <summary>
    ''' Continues a send by having each completed block write the next Step array. The order is
    ''' D7800, D7980, D8880, D9060 for left to right and D7889, D8069, D8969, D9149 for right to
    ''' left, with the same four arrays used for both directions.
    ''' </summary>
    Private Sub StandardLaneToLane_WriteDone(ByVal Address As String) Handles Me.WriteDone
        Select Case Address
            Case "D7800"
                Dim pD7980 As New OmronPlcAddress("D7980", Step2.Length)
                mOmron.WriteData(pD7980, Step2)
                RaiseEvent WriteDone("D7980")
            Case "D7980"
                Dim pD8880 As New OmronPlcAddress("D8880", Step7.Length)
                mOmron.WriteData(pD8880, Step7)
                RaiseEvent WriteDone("D8880")
            Case "D8880"
                Dim pD9060 As New OmronPlcAddress("D9060", Step8.Length)
                mOmron.WriteData(pD9060, Step8)
                RaiseEvent WriteDone("D9060")
            Case "D9060"
                doBalloon("Send Left To Right Complete!", 3)
            Case "D7889"
                Dim pw8069 As New OmronPlcAddress("D8069", Step2.Length)
                mOmron.WriteData(pw8069, Step2)
                RaiseEvent WriteDone("D8069")
            Case "D8069"
                Dim pw8969 As New OmronPlcAddress("D8969", Step7.Length)
                mOmron.WriteData(pw8969, Step7)
                RaiseEvent WriteDone("D8969")
            Case "D8969"
                Dim pw9149 As New OmronPlcAddress("D9149", Step8.Length)
                mOmron.WriteData(pw9149, Step8)
                RaiseEvent WriteDone("D9149")
            Case "D9149"
                ' Clearing the flag here lets later right-to-left reads update the grid again.
                Write_RightToLeft = False
                doBalloon("Send Right To Left Complete!", 3)
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Marks Step1 as the field being adjusted: it highlights Step1's label and value, dims the
    ''' other three, and enables the plus and minus 1 and 10 buttons. The direction whose button is
    ''' LightYellow decides which grid must be enabled, which happens only after a completed read.
    ''' </summary>
    Private Sub lblStep1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStep1.Click
        If btnLeftToRight.BackColor = Color.LightYellow Then
            ' Exit Sub leaves the whole handler, so the right-to-left check below is skipped as
            ' well.
            If Not grdLeftToRight.Enabled Then Exit Sub
            lblStep1.BackColor = Color.LightYellow
            lblStep1.ForeColor = Color.Black
            lblStep2.BackColor = Color.Transparent
            lblStep2.ForeColor = Color.White
            lblStep7.BackColor = Color.Transparent
            lblStep7.ForeColor = Color.White
            lblStep8.BackColor = Color.Transparent
            lblStep8.ForeColor = Color.White
            lblStep1Value.BackColor = Color.LightYellow
            lblStep1Value.ForeColor = Color.Black
            lblStep2Value.BackColor = Color.Transparent
            lblStep2Value.ForeColor = Color.White
            lblStep7Value.BackColor = Color.Transparent
            lblStep7Value.ForeColor = Color.White
            lblStep8Value.BackColor = Color.Transparent
            lblStep8Value.ForeColor = Color.White
            btnMinus1.Enabled = True
            btnMinus10.Enabled = True
            btnPlus1.Enabled = True
            btnPlus10.Enabled = True
        End If
        If btnRightToLeft.BackColor = Color.LightYellow Then
            ' When both direction buttons are LightYellow, this block repeats the same styling and
            ' button states.
            If Not grdRightToLeft.Enabled Then Exit Sub
            lblStep1.BackColor = Color.LightYellow
            lblStep1.ForeColor = Color.Black
            lblStep2.BackColor = Color.Transparent
            lblStep2.ForeColor = Color.White
            lblStep7.BackColor = Color.Transparent
            lblStep7.ForeColor = Color.White
            lblStep8.BackColor = Color.Transparent
            lblStep8.ForeColor = Color.White
            lblStep1Value.BackColor = Color.LightYellow
            lblStep1Value.ForeColor = Color.Black
            lblStep2Value.BackColor = Color.Transparent
            lblStep2Value.ForeColor = Color.White
            lblStep7Value.BackColor = Color.Transparent
            lblStep7Value.ForeColor = Color.White
            lblStep8Value.BackColor = Color.Transparent
            lblStep8Value.ForeColor = Color.White
            btnMinus1.Enabled = True
            btnMinus10.Enabled = True
            btnPlus1.Enabled = True
            btnPlus10.Enabled = True
        End If


    End Sub

End Class
