' A Windows Forms page that copies all thirty controller patterns between the PLC and a single XML
' file. Reading starts with Read30(1). Each GotPattern event then requests the next pattern up to
' 30, and GotPatternDataset delivers a dataset that is shown in the grid and kept in mDS for
' saving. Writing needs a file opened into ds: column 1 becomes a PatternMicsPerLoad that is sent,
' and each PatternSent event loads and sends the next column until the thirtieth. Every Read or
' Write rebuilds mSender from My.Settings, closing any earlier port first.
Imports Manage30Patterns
Imports MachineFunctions
Imports System.Threading
Imports System.Drawing

Public Class pReadWriteAllPatterns2
    Private posX As Integer
    Private posY As Integer
    Private drag As Boolean
    Dim mMachine As MachineFunctions.Machine
    Dim mModel As MachineFunctions.MachineAndModel
    Dim WithEvents mSender As Manage30Patterns.ReadWrite
    ''' <summary>
    ''' Only btnOpen_Click assigns this field, and LoadPatternArray reads it, so writing depends on
    ''' a file having been opened.
    ''' </summary>
    Dim ds As DataSet = Nothing
    Dim mDS As DataSet
    ''' <summary>
    ''' Holds indices 0 to 385, one string per dataset row for a single pattern column, and is
    ''' refilled before each pattern is built.
    ''' </summary>
    Dim PatternArray(385) As String
    ''' <summary>
    ''' Rebuilt for each pattern number sent, then handed to SendPattern.
    ''' </summary>
    Dim P As Manage30Patterns.PatternMicsPerLoad
    ''' <summary>
    ''' Read once when the page is created and passed unchanged to every ReadWrite built here.
    ''' </summary>
    Dim PortStatus As Integer = My.Settings.PortStatus

    Private Sub Header_BackRequest(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.BackRequest
        ' The port is closed before the reference is dropped, so the next page can open it again.
        If Not IsNothing(mSender) Then mSender.PLC.ClosePort()
        P = Nothing
        mSender = Nothing
        mMain.LoadPage(mMain.States.Tools, Me)

    End Sub

    Private Sub CloseBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
        CloseBradatix()
        Exit Sub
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

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseUp, MyBase.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseMove, MyBase.MouseMove
        ' posX and posY are the cursor's offset from the window corner, captured on mouse down.
        ' For example, with the cursor at X 500 and the window left at 420, posX is 80, and moving
        ' the cursor to 600 puts the window at 520.
        If drag Then
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseDown, MyBase.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub

    Private Sub pReadWriteAllPatterns2_Load(sender As Object, e As EventArgs) Handles Me.Load
        HelpText()
        ' Drops any sender left from an earlier visit so its port is not held open.
        If Not mSender Is Nothing Then
            mSender.PLC.ClosePort()
            mSender = Nothing
        End If
    End Sub

    Private Sub HelpText()
        lblHelp.Text = "This screen is used to Read all Patterns to a single file. This is useful when upgrading to a newer PLC program. " & Chr(13) & Chr(13) &
      "Read: Read Patterns to a file and Save with a meaningful name." & Chr(13) & Chr(13) &
      "Write: Open Saved file and write." & Chr(13) & Chr(13) &
      "The grid is displayed with data only to show you that you have data opened to write."

    End Sub

    ''' <summary>
    ''' Writes mDS, which mSender_GotPatternDataset and btnOpen_Click set, so the saved file is the
    ''' last data read from the controller or opened from a file.
    ''' </summary>
    Private Sub SaveFile()
        Dim SaveFile1 As New SaveFileDialog()
        SaveFile1.Filter = "Pattern Files (*.patt)|*.*|All Files|*.*"
        SaveFile1.DefaultExt = "patt"
        SaveFile1.FileName = "AllPatterns"
        SaveFile1.AddExtension = True
        Dim result As DialogResult = SaveFile1.ShowDialog()

        ' The file is written only when the dialog returns OK with a name.
        If SaveFile1.FileName <> "" And result = DialogResult.OK Then
            mDS.WriteXml(SaveFile1.FileName)
        End If
    End Sub

    Private Sub LoadPatternArray(slot As Int32)
        Dim i As Int32
        For i = 0 To 385
            PatternArray(i) = ""
        Next
        ' Precondition: table 0 has at least 386 rows, and column slot exists. Callers pass 1 to
        ' 30, one column per pattern.
        For i = 0 To 385
            PatternArray(i) = ds.Tables(0).Rows(i).Item(slot).ToString
        Next

    End Sub

    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        If DoQuestionBalloon("Read Patterns?", "Yes") = Windows.Forms.DialogResult.No Then Exit Sub
        mModel = My.Settings.MT
        ' The old port is closed and the code waits 250 ms before a new ReadWrite opens the same
        ' port.
        If Not mSender Is Nothing Then
            mSender.PLC.ClosePort()
            mSender = Nothing
            Threading.Thread.Sleep(250)
            mSender = New Manage30Patterns.ReadWrite(My.Settings.Comm, mModel, My.Settings.UseMicsPerLoad, My.Settings.DefaultMicroLiters, My.Settings.DefaultCleanerRatio, My.Settings.TankA, My.Settings.TankB, My.Settings.MT, PortStatus)
        Else
            mSender = New Manage30Patterns.ReadWrite(My.Settings.Comm, mModel, My.Settings.UseMicsPerLoad, My.Settings.DefaultMicroLiters, My.Settings.DefaultCleanerRatio, My.Settings.TankA, My.Settings.TankB, My.Settings.MT, PortStatus)
        End If

        ' Starts the chain that mSender_GotPattern continues, one pattern per event.
        Invoke(Sub() lblPatNum.Text = "Reading 1")
        mSender.Read30(1)

    End Sub

    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWrite.Click
        If DoQuestionBalloon("Write Patterns?", "Yes") = Windows.Forms.DialogResult.No Then Exit Sub

        mModel = My.Settings.MT
        If Not mSender Is Nothing Then
            mSender.PLC.ClosePort()
            mSender = Nothing
            Threading.Thread.Sleep(250)
            mSender = New Manage30Patterns.ReadWrite(My.Settings.Comm, mModel, My.Settings.UseMicsPerLoad, My.Settings.DefaultMicroLiters, My.Settings.DefaultCleanerRatio, My.Settings.TankA, My.Settings.TankB, My.Settings.MT, PortStatus)
        Else
            mSender = New Manage30Patterns.ReadWrite(My.Settings.Comm, mModel, My.Settings.UseMicsPerLoad, My.Settings.DefaultMicroLiters, My.Settings.DefaultCleanerRatio, My.Settings.TankA, My.Settings.TankB, My.Settings.MT, PortStatus)
        End If

        ' Column 1 of the opened file holds pattern 1, and later columns are sent from
        ' mSender_PatternSent.
        LoadPatternArray(1)

        P = New Manage30Patterns.PatternMicsPerLoad(My.Settings.DefaultMicroLiters, My.Settings.DefaultCleanerRatio, My.Settings.TankA, My.Settings.TankB)
        P.OpenPatternFromFile(PatternArray)
        mSender.SendPattern(1, P)

    End Sub

    Private Sub mSender_PatternSent(ByVal PatternNumber As Integer) Handles mSender.PatternSent
        ' PN is the next pattern to send. After pattern 30 is confirmed, PN becomes 31 and the
        ' chain ends with a message.
        Dim PN = PatternNumber + 1
        If PN > 30 Then
            Common.doBalloon("Done Writing all 30 Patterns", 4)
            Exit Sub
        End If

        ' Invoke runs the label update on the form's thread.
        Invoke(Sub() lblPatNum.Text = "Writing " & PN)
        LoadPatternArray(PN)
        P = Nothing
        P = New Manage30Patterns.PatternMicsPerLoad(My.Settings.DefaultMicroLiters, My.Settings.DefaultCleanerRatio, My.Settings.TankA, My.Settings.TankB)
        P.OpenPatternFromFile(PatternArray)
        mSender.SendPattern(PN, P)

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' An empty top-left cell is taken to mean that nothing has been read or opened yet.
        If grd.ActiveSheet.GetText(0, 0) = "" Then
            Common.doBalloon("No data to Save", 5)
            Exit Sub
        End If
        If DoQuestionBalloon("Save Patterns?", "Yes") = Windows.Forms.DialogResult.No Then Exit Sub

        Invoke(Sub() SaveFile())

    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Dim openFileDialog1 As New OpenFileDialog()
        openFileDialog1.DefaultExt = "patt"
        openFileDialog1.Filter = "Pattern Files (*.patt)|*.patt"
        openFileDialog1.RestoreDirectory = True
        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            ' ds is replaced outright. mDS points to the same dataset, so Save writes back what
            ' was opened.
            ds = Nothing
            ds = New DataSet
            ds.ReadXml(openFileDialog1.FileName)
            mDS = ds
            ' Only the "Data" table is shown, but LoadPatternArray reads Tables(0).
            grd.Sheets(0).DataSource = ds.Tables("Data")
            SetColWidth()
            btnWrite.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Hovering enlarges the label font from 12 to 16, and MouseLeave restores 12.
    ''' </summary>
    Private Sub MenuButtons_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.MouseEnter, btnRead.MouseEnter, btnSave.MouseEnter, btnWrite.MouseEnter
        Dim ctrl As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        ctrl.Font = HoverFont(ctrl.Font.FontFamily, 16, FontStyle.Bold)
    End Sub
    Private Sub MenuButtons_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.MouseLeave, btnRead.MouseLeave, btnSave.MouseLeave, btnWrite.MouseLeave
        Dim ctrl As DevExpress.XtraEditors.LabelControl = CType(sender, DevExpress.XtraEditors.LabelControl)
        ctrl.Font = HoverFont(ctrl.Font.FontFamily, 12, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' The parameter ds hides the field ds, so a read fills mDS and the grid but leaves unchanged
    ''' the data that Write sends.
    ''' </summary>
    Private Sub mSender_GotPatternDataset(ds As DataSet) Handles mSender.GotPatternDataset
        mDS = ds
        Invoke(Sub() grd.ActiveSheet.DataSource = ds)
        Invoke(Sub() SetColWidth())
        ' Freezing column 0 keeps the row labels visible while the 30 pattern columns scroll.
        Invoke(Sub() grd.ActiveSheet.FrozenColumnCount = 1)

        Common.doBalloon("All Patterns Read", 4)

    End Sub

    Private Sub mSender_GotPattern(PatternNumber As Integer) Handles mSender.GotPattern
        ' Reading stops after pattern 30, so thirty patterns are requested in total, starting from
        ' Read30(1).
        If PatternNumber = 30 Then Exit Sub
        Dim PN As Integer = PatternNumber + 1
        Invoke(Sub() lblPatNum.Text = "Reading " & PN)
        Console.WriteLine("Pattern Number------------------------------ " & PN)
        ' Each finished read triggers the next request, so the reads run one after another, never
        ' in parallel.
        mSender.ReadPattern(PN)
    End Sub

    ''' <summary>
    ''' Assumes at least 31 columns: column 0 is 350 wide, and pattern columns 1 to 30 are 200 each.
    ''' </summary>
    Private Sub SetColWidth()
        Dim i As Integer
        For i = 0 To 30
            If i = 0 Then
                grd.ActiveSheet.Columns(i).Width = 350
            Else
                grd.ActiveSheet.Columns(i).Width = 200
            End If
        Next

    End Sub

End Class
