''' <summary>
''' Gives a page for reading and writing PLC data-memory words over a serial FINS host-link driver,
''' plus a popup list of HR entries loaded from an XML file. On load it sets up the driver and
''' labels an 11-row by 10-column grid. The read button relabels the rows from a rounded-down start
''' address and requests 100 words, which arrive through DataReceived and are laid out ten per row.
''' The write button checks a hex value and a numeric address, then sends one word and shows a
''' balloon. The single driver field is shared by all Omron routines and is disposed when the page
''' navigates back, and mouse handlers on the header and page drag the main window.
''' </summary>
Public Class pDataMemories


    ''' <summary>
    ''' Declared WithEvents so the ComError and DataReceived handlers attach to whatever instance
    ''' InitializeOmron assigns.
    ''' </summary>
    Private WithEvents mOmron As OmronDriver131.Omron.FINSHostLinkCom
    ''' <summary>
    ''' Raised only by btnWrite, right after WriteData is called, to show the confirmation balloon.
    ''' </summary>
    Private Event AfterWriteDone()
    ''' <summary>
    ''' posX and posY hold the cursor's offset from the main window's corner, captured on mouse
    ''' down.
    ''' </summary>
    Private posX As Integer
    Private posY As Integer
    ''' <summary>
    ''' True between mouse down and mouse up, and gates window movement in MouseMove.
    ''' </summary>
    Private drag As Boolean

    Private Sub pDataMemories_AfterWriteDone() Handles Me.AfterWriteDone
        doBalloon("Value of " & txtValue.Text & " was written  to Data Memory " & txtWriteAddress.Text, 3)
    End Sub

    Private Sub pDataMemories_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitializeOmron()
        'Set Columns
        Dim Index As Integer
        For Index = 0 To 9
            ' Column headers show the word offset within a row, "+0" to "+9".
            grd.Sheets(0).Columns(Index).Label = "+" & Index
        Next
        'Set Rows
        grd.Sheets(0).RowCount = 11
        Dim Index2 As Integer
        Dim label As String
        For Index2 = 0 To 10
            ' The integer becomes a string so Len counts digits; for example 30 has two digits,
            ' gets "000" prepended, and the header reads "D00030".
            label = Index2 * 10
            Select Case Len(label)
                Case 0
                    label = "00000"
                Case 1
                    label = "0000" & label
                Case 2
                    label = "000" & label
                Case 3
                    label = "00" & label
                Case 4
                    label = "0" & label
                Case Else
                    label = label
            End Select
            grd.Sheets(0).RowHeader.Rows(Index2).Label = "D" & label
        Next
    End Sub

    '----------------------------Standard Functions--------------------------------
    Private Sub KillOmron()
        ' Clearing the reference lets the IsNothing check in InitializeOmron build a fresh driver
        ' if the page loads again.
        mOmron.Dispose()
        mOmron = Nothing
    End Sub
    '------------------------------------------------------------------------------

    '----------------------------Header Buttons------------------------------------
    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        KillOmron()
        mMain.LoadPage(mMain.States.Tools, Me)
    End Sub
    Private Sub CloseBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Header.ExitRequest
        CloseBradatix()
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
    '-------------------------------------------------------------------------------

    '----------------------------Drag Header---------------------------------------
    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Header.MouseUp, MyBase.MouseUp
        drag = False
    End Sub
    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Header.MouseMove, MyBase.MouseMove
        If drag Then
            ' Subtracting the stored offset keeps the grabbed point under the cursor; grabbed 40
            ' px from the left edge with the cursor at x=500 puts Left at 460.
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Header.MouseDown, MyBase.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub
    '------------------------------------------------------------------------------


    '------------------------Omron Related Routines--------------------
    Private Sub InitializeOmron()
        ' Only the first call builds and configures the driver, and later calls do nothing.
        If IsNothing(mOmron) Then
            mOmron = New OmronDriver131.Omron.FINSHostLinkCom
            mOmron.BaudRate = 115200
            ' A PortStatus other than these two leaves the driver's own framing defaults in place.
            Select Case My.Settings.PortStatus
                Case ePortStatus.Standard
                    mOmron.DataBits = 7
                    mOmron.Parity = IO.Ports.Parity.Even
                    mOmron.StopBits = IO.Ports.StopBits.Two
                Case ePortStatus.Blue
                    mOmron.DataBits = 8
                    mOmron.Parity = IO.Ports.Parity.None
                    mOmron.StopBits = IO.Ports.StopBits.One
            End Select
            mOmron.PortName = Com
            ' Values travel as hex text, which is why btnWrite checks input with a HexNumber
            ' parse.
            mOmron.TreatDataAsHex = True
            mOmron.AsyncMode = True
            ' With AsyncMode, results come back as events, and SynchronizingObject set to the form
            ' lets the handlers update grid and balloons.
            mOmron.SynchronizingObject = Me
        End If
    End Sub

    Private Sub btnRead_LabelClicked() Handles btnRead.LabelClicked
        Dim Index As Integer
        Dim Index2 As Integer
        ' Every cell is blanked first, so values from an earlier read are not left showing.
        For Index = 0 To grd.Sheets(0).Rows.Count - 1
            For Index2 = 0 To grd.Sheets(0).Columns.Count - 1
                grd.Sheets(0).SetText(Index, Index2, "")
            Next
        Next
        Dim Start As Integer
        Try
            ' Non-numeric text throws here, and the handler below stops before any label change or
            ' request.
            Start = CType(txtStartAddress.Text, Integer)
        Catch ex As Exception
            doBalloon("Starting Address Must Be A Number", 4)
            Exit Sub
        End Try
        Dim trueStart As Integer
        ' Rounds down to a multiple of ten: 47 gives Math.Truncate(4.7) * 10 = 40.
        trueStart = Math.Truncate(Start / 10) * 10
        Dim trueLabel As String
        trueLabel = ""
        Dim I As Integer
        For I = 0 To 10
            trueLabel = ""
            ' Pads to five digits by digit count, so 40 gives "D00040"; five or more digits get no
            ' padding.
            Select Case CType(trueStart, String).Length
                Case 1
                    trueLabel = "0000" & trueLabel
                Case 2
                    trueLabel = "000" & trueLabel
                Case 3
                    trueLabel = "00" & trueLabel
                Case 4
                    trueLabel = "0" & trueLabel
            End Select
            grd.Sheets(0).RowHeader.Rows(I).Label = "D" & trueLabel & trueStart
            ' Each row advances by ten, so the headers run from trueStart to trueStart + 100.
            trueStart = trueStart + 10
        Next
        ' Requests 100 words from the rounded-down address. DataReceived lays them out ten per row
        ' from the top-left cell.
        mOmron.ReadAny("D" & ((Start \ 10) * 10), 100)
    End Sub

    Private Sub mOmron_ComError(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComErrorEventArgs) Handles mOmron.ComError
        ' The same message is shown for every communication error, and the event args are not
        ' inspected.
        doBalloon("Connection Failed, Check Settings and Try Again", 3)
    End Sub
    Private Sub mOmron_DataReceived(ByVal sender As Object, ByVal e As OmronDriver131.Common.PlcComEventArgs) Handles mOmron.DataReceived
        ' SpreadColumn and Data carry the target column and the index into e.Values across rows.
        Dim SpreadColumn As Integer
        SpreadColumn = 0
        Dim Data As Integer
        Data = 0
        Dim RowIndex As Integer
        For RowIndex = 0 To 10
            ' Fills a row until column 9, then resets to column 0 and breaks to the next row;
            ' value 23 lands in row 2, column 3.
            For Index As Integer = SpreadColumn To grd.Sheets(0).Columns.Count - 1
                grd.Sheets(0).SetText(RowIndex, SpreadColumn, e.Values(Data))
                SpreadColumn += 1
                Data += 1
                ' Stops after index 99, the hundredth value, so the eleventh row stays empty.
                If Data > 99 Then Exit Sub
                If SpreadColumn > 9 Then
                    SpreadColumn = 0
                    Exit For
                End If
            Next
        Next


    End Sub

    Private Sub btnWrite_LabelClicked() Handles btnWrite.LabelClicked
        Dim Data As String
        Try
            Data = txtValue.Text
            ' The parse result is discarded; it only rejects non-hex text, and the original text
            ' is what gets sent.
            Integer.Parse(Data, Globalization.NumberStyles.HexNumber)
        Catch ex As Exception
            doBalloon("Write Value must be a number", 4)
            Exit Sub
        End Try
        Dim Address As Integer
        Try
            ' The address is parsed only to check it; WriteData uses the raw textbox text.
            Address = CType(txtWriteAddress.Text, Integer)
        Catch ex As Exception
            doBalloon("Write Address Must Be A Number", 4)
            Exit Sub
        End Try
        mOmron.WriteData("D" & txtWriteAddress.Text, Data)
        ' Raised as soon as WriteData returns, without waiting for any driver event.
        RaiseEvent AfterWriteDone()
    End Sub
#Region "HR MANAGEMENT"
    'Form Open Routines
    Private Sub MakeHRTable()
        ' Builds a two-column table with three seed rows and saves it as HR.xml; btnHR calls this
        ' only when that file is missing.
        Dim mSet As New DataSet
        mSet.Tables.Add("Data")
        Dim mTable As DataTable = mSet.Tables.Item("Data")
        mTable.Columns.Add("HR", GetType(String))
        mTable.Columns.Add("DESCRIPTION", GetType(String))
        Dim mRow As DataRow
        mRow = mSet.Tables.Item("Data").NewRow()
        mRow.Item("HR") = "H4.08"
        ' DataColumnCollection name lookup falls back to case-insensitive matching, so
        ' "Description" reaches the DESCRIPTION column.
        mRow.Item("Description") = "No Idea 1"
        mSet.Tables.Item("Data").Rows.Add(mRow)
        mRow = mSet.Tables.Item("Data").NewRow()
        mRow.Item("HR") = "H4.09"
        mRow.Item("Description") = "No Idea 2"
        mSet.Tables.Item("Data").Rows.Add(mRow)
        mRow = mSet.Tables.Item("Data").NewRow()
        mRow.Item("HR") = "H4.10"
        mRow.Item("Description") = "No Idea 3"
        mSet.Tables.Item("Data").Rows.Add(mRow)
        mSet.WriteXml(AppPath() + "HR.xml")
    End Sub

    Private Sub btnHR_LabelClicked() Handles btnHR.LabelClicked
        PopHR.ParentControl = btnHR
        PopHR.ShowPopup(Point.Empty)
        If Not (IO.File.Exists(AppPath() + "HR.xml")) Then
            MakeHRTable()
        End If
        ' Dropping the rows and then the tables makes ReadXml rebuild the table from the file
        ' instead of merging into the old one.
        ds.Clear()
        ds.Tables.Clear()
        ds.ReadXml(AppPath() + "HR.xml")
        HRList.DataSource = ds.Tables(0)
        ' Both display and value are the HR code, and the description is looked up by index when
        ' the selection changes.
        HRList.DisplayMember = "HR"
        HRList.ValueMember = "HR"
    End Sub

    ''' <summary>
    ''' Shared between btnHR and the list handler, and holds the most recently loaded HR.xml.
    ''' </summary>
    Private ds As New DataSet
    Private Sub HRList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles HRList.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, which would make the row lookup below
        ' fail.
        If HRList.SelectedIndex < 0 Then Exit Sub
        ' Column 1 holds the description, and the index lookup relies on the list showing rows in
        ' table order.
        lblHRDescription.Text = ds.Tables(0).Rows(HRList.SelectedIndex)(1)
    End Sub

    Private Sub btnClosePop_Click(sender As Object, e As EventArgs) Handles btnClosePop.Click
        PopHR.HidePopup()
    End Sub

#End Region
End Class
