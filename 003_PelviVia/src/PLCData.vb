' Reads the PLC's whole D data-memory area (D00000–D32767) through a serial FINS host-link driver
' into a 10-column grid, saves the grid as XML under the application's PLCData folder, reloads
' such files, and writes the displayed values back. Reads and writes are chained block by block.
' After each block, the code raises a private ReadDone or WriteDone event carrying the next D
' address, and the handler starts the next block. The shared DM field holds that address and
' rowCount holds the next grid row. Blocks are 100 words up to D32699, then 60, then the final 8.
' The remaining handlers move, resize and close the borderless host window.
Imports System.IO
Imports System.IO.Ports
Imports OmronDriver131.Omron
Imports SwitchPortSettings
Imports OmronDriver131.Common

Public Class PLCData

    Private WithEvents mOmron As FINSHostLinkCom

    ''' <summary>
    ''' Next D address to read or write; advanced one per word as values move between grid and PLC.
    ''' </summary>
    Private DM As Integer
    ''' <summary>
    ''' Next grid row to fill while reading; each row holds ten consecutive D words.
    ''' </summary>
    Private rowCount As Integer = 0
    Private Event LoadCompleted()
    Private Event ReadDone(ByVal DMVal As Integer)
    Private Event WriteDone(ByVal DMVal As Integer)
    Dim ds As New DataSet
    ''' <summary>
    ''' One slot per D word (32768 in all), filled in grid order before writing starts.
    ''' </summary>
    Dim ValsToWrite(32767) As String
    Dim arrCnt As Integer = 0
    ''' <summary>
    ''' Buffer for one write block; only the first 60 or 8 slots are sent for the last two blocks.
    ''' </summary>
    Dim Vals(99) As String

    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest

        Try
            ' If no read or write has run yet, mOmron is Nothing and the empty Catch swallows the
            ' failure. Clearing the field makes IntilizeOmronDriver build a fresh driver next
            ' time.
            mOmron.Dispose()
            mOmron = Nothing
        Catch ex As Exception

        End Try
        mMain.LoadPage(mMain.States.Tools, Me)
    End Sub

    Private Sub CloseBox_Click(sender As Object,
                              e As EventArgs) Handles Header.ExitRequest

        Common.CloseBradatix()

    End Sub

    Private Sub MaxBox_Click(sender As Object,
                            e As EventArgs) Handles Header.MaximizeRequest

        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If

    End Sub

    Private Sub MinBox_Click(sender As Object,
                            e As EventArgs) Handles Header.MinimizeRequest


        mMain.WindowState = FormWindowState.Minimized

    End Sub

    Private posX, posY As Integer
    Private drag As Boolean

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Header.MouseUp,
                                                                              MyBase.MouseUp

        drag = False

    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Header.MouseMove,
                                                                                MyBase.MouseMove

        ' posX/posY hold the cursor's offset from the window corner at mouse-down, so the window
        ' moves with the cursor without jumping.
        If drag Then
            mMain.Top = Windows.Forms.Cursor.Position.Y - posY
            mMain.Left = Windows.Forms.Cursor.Position.X - posX
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Header.MouseDown,
                                                                                     MyBase.MouseDown

        drag = True
        posX = Windows.Forms.Cursor.Position.X - mMain.Left
        posY = Windows.Forms.Cursor.Position.Y - mMain.Top

    End Sub

    Private Sub IntilizeOmronDriver()
        ' The driver is created and configured only once per visit to this page; later calls reuse
        ' it.
        If IsNothing(mOmron) Then
            mOmron = New FINSHostLinkCom

            mOmron.BaudRate = 115200

            ' PortStatus 0 selects 7 data bits, even parity and 2 stop bits; 1 selects 8-N-1. Any
            ' other value leaves the driver's own defaults.
            Select Case My.Settings.PortStatus
                Case 0 'Off,7,2, True
                    mOmron.DataBits = 7
                    mOmron.Parity = Parity.Even
                    mOmron.StopBits = StopBits.Two

                Case 1 '    On, 8, 1, False
                    mOmron.DataBits = 8
                    mOmron.Parity = Parity.None
                    mOmron.StopBits = StopBits.One
            End Select

            mOmron.PortName = My.Settings.Comm
            mOmron.TreatDataAsHex = True
            mOmron.AsyncMode = False
            ' The form is passed as the synchronizing object, so driver events such as
            ' DataReceived reach the handlers through the form that owns the grid.
            mOmron.SynchronizingObject = Me

        End If
    End Sub

    Private Sub PLCData_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If Not Directory.Exists(Common.AppPath & "PLCData") Then Directory.CreateDirectory(Common.AppPath & "PLCData")
        HelpText()
        SetGridRowColHeadings()

    End Sub

    Private Sub HelpText()

        lblHelp.Text = "This function will READ ALL DATA from your PLC and SAVE YOUR PLC DATA to a file. This is useful after installation of the Lane Machine or Periodically when major changes have been made. " & vbCr &
                       vbCr &
                       "After Reading, Save the data with a meaningful name. " & vbCr &
                       vbCr &
                       "Saved files can then be reloaded if needed."
    End Sub

    Private Sub SetGridRowColHeadings()
        For i As Integer = 0 To 9
            grd.Sheets(0).Columns(i).Label = "+" & i
        Next

        ' 3277 rows × 10 columns = 32770 cells; the last row only uses columns 0–7
        ' (D32760–D32767), so its two spare cells are greyed.
        grd.ActiveSheet.RowCount = 3277
        For j As Integer = 0 To 3276
            ' Row j starts at D word j×10, zero-padded to five digits: j = 7 gives "70" and the
            ' label "D00070", while j = 3276 gives "D32760" unchanged.
            Dim sVal As String = j * 10
            Select Case Len(sVal)
                Case 0 : sVal = "00000"
                Case 1 : sVal = "0000" & sVal
                Case 2 : sVal = "000" & sVal
                Case 3 : sVal = "00" & sVal
                Case 4 : sVal = "0" & sVal
                Case Else : sVal = sVal
            End Select
            grd.Sheets(0).RowHeader.Rows(j).Label = "D" & sVal
        Next
        grd.ActiveSheet.Cells(3276, 8).BackColor = Color.Gray
        grd.ActiveSheet.Cells(3276, 9).BackColor = Color.Gray
    End Sub

    Private Sub btnReadPLCData_Click(sender As Object, e As EventArgs) Handles btnReadPLCData.Click
        IntilizeOmronDriver()

        If DoQuestionBalloon("Read All PLC Data?", "OK") = DialogResult.No Then Exit Sub

        btnReadPLCData.Enabled = False
        DM = 0
        rowCount = 0

        PBar.Value = 0
        PBar.Visible = True

        ' Starts the chain at D0. Each reply lands in mOmron_DataReceived, which raises ReadDone
        ' to request the next block.
        mOmron.ReadAny("D" & DM.ToString, 100)

    End Sub

    Private Sub PLCDataMemory_ReadDone(ByVal DMVal As Integer) Handles Me.ReadDone

        ' DMVal is already the next address. Up to D32600 a full 100-word block follows. The block
        ' read at D32600 ends at D32699, so 32700 requests 60 words and 32760 requests the last 8.
        ' Past 32768 nothing more is requested.
        Select Case DMVal
            Case Is <= 32600
                mOmron.ReadAny("D" & DM.ToString, 100)
            Case 32700
                mOmron.ReadAny("D" & DM.ToString, 60)
            Case 32760
                mOmron.ReadAny("D" & DM.ToString, 8)
            Case Else

        End Select

    End Sub 'We just, in effect, chained another read together     

    Private Sub mOmron_DataReceived(sender As Object, e As PlcComEventArgs) Handles mOmron.DataReceived
        Dim vIndex As Integer = 0
        Dim ctr As Integer
        ctr = DM

        ' The branch is chosen by the address the reply was requested at. The 100-word case fills
        ' 10 full rows, the 60-word case fills 6 rows, and the final case fills 8 cells of row
        ' 3276. DM advances by exactly the block size, which keeps it on the values ReadDone tests
        ' for.
        If DM <= 32600 Then
            Dim row As Integer = 0

            Do While (row <= 9)
                Dim col As Integer
                col = 0
                Do While (col <= 9)
                    grd.ActiveSheet.SetText(rowCount, col, e.Values(vIndex))
                    vIndex += 1
                    DM += 1
                    Console.WriteLine(DM)
                    ' PBar.Value tracks the D address, so the bar's range must cover 0–32768.
                    PBar.Value = DM
                    col += 1
                Loop

                rowCount += 1

                row += 1
            Loop
            RaiseEvent ReadDone(DM)
        ElseIf DM = 32700 Then

            Dim row As Integer = 0

            Do While (row <= 5)
                Dim col As Integer
                col = 0
                Do While (col <= 9)
                    grd.ActiveSheet.SetText(rowCount, col, e.Values(vIndex))
                    vIndex += 1
                    DM += 1
                    Console.WriteLine(DM)
                    PBar.Value = DM
                    col += 1
                Loop

                rowCount += 1

                row += 1
            Loop
            RaiseEvent ReadDone(DM)
        ElseIf DM = 32760 Then

            Dim col As Integer

            col = 0
            Do While (col <= 7)
                grd.ActiveSheet.SetText(rowCount, col, e.Values(vIndex))
                vIndex += 1
                DM += 1
                Console.WriteLine(DM)
                PBar.Value = DM
                col += 1
            Loop

            ' Reached once, after D32767. Only here are Save and Write enabled and the read button
            ' re-enabled.
            PBar.Visible = False
            doBalloon("Reading 32768 Data Memories Done", 4)
            btnReadPLCData.Enabled = True
            btnSave.Enabled = True
            btnWrite.Enabled = True

        End If

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Cell (0,1) is still empty when nothing has been read or loaded, so there is nothing
        ' worth saving.
        If grd.ActiveSheet.GetText(0, 1) = "" Then Exit Sub

        ' This local DataSet shadows the field. The table name "Data" and the columns "0"–"9" are
        ' what btnOpen_Click and btnBrowse_Click expect when they read the file back.
        Dim ds As New DataSet
        ds.Tables.Add("Data")
        With ds.Tables("Data")

            .Columns.Add("0", GetType(System.String))
            .Columns.Add("1", GetType(System.String))
            .Columns.Add("2", GetType(System.String))
            .Columns.Add("3", GetType(System.String))
            .Columns.Add("4", GetType(System.String))
            .Columns.Add("5", GetType(System.String))
            .Columns.Add("6", GetType(System.String))
            .Columns.Add("7", GetType(System.String))
            .Columns.Add("8", GetType(System.String))
            .Columns.Add("9", GetType(System.String))

            For rowIx As Integer = 0 To grd.ActiveSheet.Rows.Count - 1
                Dim thisRow As DataRow = ds.Tables("Data").NewRow
                For colIx As Integer = 0 To grd.ActiveSheet.Columns.Count - 1
                    Dim txt As String = grd.ActiveSheet.GetText(rowIx, colIx)
                    thisRow(colIx) = txt
                Next
                ds.Tables("Data").Rows.Add(thisRow)
            Next
        End With

        Dim sBox As New SaveBox(True, True)
        sBox.ShowDialog()
        ' An empty FileName means the save box was cancelled.
        If sBox.FileName <> "" Then ds.WriteXml(Common.AppPath & "PLCData\" & sBox.FileName)

    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Dim fildiag As New PatternList(Common.AppPath & "PLCData", "xml")
        fildiag.ShowDialog()
        If fildiag.FilePath <> "" Then
            ' The grid is unbound before the new DataSet replaces the field. Binding to the "Data"
            ' table then replaces the hand-set columns, so widths are set again below.
            grd.ActiveSheet.DataSource = Nothing
            ds = New DataSet
            ds.ReadXml(fildiag.FilePath)
            grd.Sheets(0).DataSource = ds.Tables("Data")

            For i As Integer = 0 To 9
                grd.ActiveSheet.Columns(i).Width = 60
            Next
            btnSave.Enabled = True
            btnWrite.Enabled = True
        End If

    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ' Loads any XML file through a standard dialog but, unlike btnOpen_Click, leaves Save and
        ' Write as they were.
        If DoQuestionBalloon("Open Data File? Use this for tech support only.", "YES") = DialogResult.No Then Exit Sub

        Dim fildiag As New OpenFileDialog
        fildiag.Filter = "Data Files | *.xml"
        fildiag.DefaultExt = "*.*"
        fildiag.InitialDirectory = Common.AppPath & "PLCData"
        fildiag.RestoreDirectory = True

        If fildiag.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            grd.ActiveSheet.DataSource = Nothing
            ds = New DataSet
            ds.ReadXml(fildiag.FileName)
            grd.Sheets(0).DataSource = ds.Tables("Data")

            For i As Integer = 0 To 9
                grd.ActiveSheet.Columns(i).Width = 60
            Next
        End If
    End Sub

    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWrite.Click
        If DoQuestionBalloon("Write Displayed Data to PLC?", "OK") = DialogResult.No Then Exit Sub

        IntilizeOmronDriver()
        DM = 0
        arrCnt = 0
        PBar.Value = 0
        PBar.Visible = True

        'put all DATA values into an array called ValsTowrite
        Dim v As String
        ' Cells are taken row by row, left to right, so array index equals D address. The stop at
        ' 32768 keeps the two greyed cells of the last row out of the array.
        For r As Integer = 0 To grd.ActiveSheet.Rows.Count - 1
            For c As Integer = 0 To grd.ActiveSheet.Columns.Count - 1
                v = grd.ActiveSheet.GetText(r, c)
                ValsToWrite(arrCnt) = v
                arrCnt += 1
                If arrCnt = 32768 Then Exit For
            Next
        Next

        ' First block: D0–D99. Its WriteDone(100) then drives every later block.
        For index As Integer = 0 To 99
            Vals(index) = ValsToWrite(DM)
            PBar.Value = DM
            DM += 1
        Next
        Dim oAddress As OmronPlcAddress
        oAddress = DirectCast(New OmronPlcAddress("D" & 0, Vals.Length), OmronPlcAddress)
        mOmron.WriteData(oAddress, Vals)

        ' Every block waits after its write before the next is raised. The whole chain runs nested
        ' inside this click handler, so 329 pauses of 200 ms add roughly 66 seconds.
        Threading.Thread.Sleep(200)
        RaiseEvent WriteDone(DM)

    End Sub

    Private Sub PLCDataMemory_WriteDone(ByVal DMVal As Integer) Handles Me.WriteDone

        ' Block sizes and boundaries mirror the read chain: 100 words while DMVal ≤ 32600, 60 at
        ' 32700 and the final 8 at 32760. ctr keeps the block's start address, because DM is
        ' advanced while the buffer is filled.
        Select Case DMVal
            Case Is <= 32600
                Dim ctr As Integer = DMVal
                For index As Integer = 0 To 99
                    Vals(index) = ValsToWrite(DM)
                    PBar.Value = DM
                    DM += 1
                Next
                Dim oAddress As OmronPlcAddress
                oAddress = DirectCast(New OmronPlcAddress("D" & ctr.ToString, Vals.Length), OmronPlcAddress)
                mOmron.WriteData(oAddress, Vals)

                Threading.Thread.Sleep(200)
                RaiseEvent WriteDone(DM)
            Case 32700
                Dim ctr As Integer = DMVal
                For index As Integer = 0 To 59
                    Vals(index) = ValsToWrite(DM)
                    PBar.Value = DM
                    DM += 1
                Next
                Dim oAddress As OmronPlcAddress
                oAddress = DirectCast(New OmronPlcAddress("D" & ctr.ToString, Vals.Length), OmronPlcAddress)
                ' Only the first 60 buffered values are sent; the rest of Vals still holds the
                ' previous block.
                mOmron.WriteData(oAddress, Vals.Take(60).ToArray)

                Threading.Thread.Sleep(200)
                RaiseEvent WriteDone(DM)
            Case 32760
                Dim ctr As Integer = DMVal
                For index As Integer = 0 To 7
                    Vals(index) = ValsToWrite(DM)
                    PBar.Value = DM
                    DM += 1
                Next
                Dim oAddress As OmronPlcAddress
                oAddress = DirectCast(New OmronPlcAddress("D" & ctr.ToString, Vals.Length), OmronPlcAddress)
                ' The last write covers D32760–D32767 and does not raise WriteDone, which ends the
                ' chain.
                mOmron.WriteData(oAddress, Vals.Take(8).ToArray)
                Threading.Thread.Sleep(100)
                'End Write
                PBar.Visible = False
                doBalloon("Done Write", 4)


        End Select
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim fildiag As New PatternList(Common.AppPath & "PLCData", "xml")
        fildiag.ShowDialog()
        ' An empty FilePath means the picker was cancelled; otherwise the chosen file is deleted
        ' from PLCData.
        If fildiag.FilePath <> "" Then File.Delete(fildiag.FilePath)

    End Sub

    Private Sub Buttons_MouseEnter(sender As Object, e As EventArgs) Handles btnReadPLCData.MouseEnter, btnWrite.MouseEnter, btnOpen.MouseEnter, btnSave.MouseEnter, btnDelete.MouseEnter
        ' Every control wired to these handlers must be a LabelControl, or the cast throws.
        ' Hovering enlarges the font from 16 to 20 and leaving restores it.
        Dim btn As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        btn.Font = HoverFont(btn.Font.FontFamily, 20)

    End Sub

    Private Sub Buttons_MouseLeave(sender As Object, e As EventArgs) Handles btnReadPLCData.MouseLeave, btnWrite.MouseLeave, btnOpen.MouseLeave, btnSave.MouseLeave, btnDelete.MouseLeave
        Dim btn As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        btn.Font = HoverFont(btn.Font.FontFamily, 16)

    End Sub


End Class
