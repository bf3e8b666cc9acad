' Shows one of four stored report spreadsheets, chosen by Common.FromWhere, and lets the user
' print it, export it to PDF, or go back to the page that opened it. AlwaysRunMe reads FromWhere
' to pick the file and header text. The back and exit handlers read the same value to pick the
' return page, then clear it, so AlwaysRunMe must run while FromWhere is still set. The header
' also drags, maximizes and minimizes the main window mMain.
Imports System.IO
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Control

Public Class pSettings_Report
    ''' <summary>
    ''' Any FromWhere value not listed, including an empty one, loads nothing and leaves the
    ''' previous document and header text in place.
    ''' </summary>
    Public Sub AlwaysRunMe()
        Select Case Common.FromWhere
            Case "LanesMilesHours"
                Header.GoToPage = "LANES MILES HOURS"
                Spread.LoadDocument(AppPath() & "LanesMilesHours.xlsx")
            Case "DownLoadHistory"
                Header.Title = ""
                Header.GoToPage = "PATTERN DOWNLOAD HISTORY"
                Spread.LoadDocument(AppPath() & "PatternHistory.xls")
                ' Only the download history report recolors its first row, giving it a white fill
                ' and black text.
                Spread.Document.Worksheets.Item(0).Rows.Item(0).FillColor = Color.White
                Spread.Document.Worksheets.Item(0).Rows.Item(0).Font.Color = Color.Black

            Case "OperatingHistory"
                Header.GoToPage = "OPERATING HISTORY"
                Spread.LoadDocument(AppPath() & "OperatingHistory.xlsx")
                ' Column index 8, the ninth column, is widened to 300.
                Spread.Document.Worksheets.Item(0).Columns.Item(8).Width = 300
            Case "MachineErrors"
                Header.GoToPage = "MACHINE ERRORS"
                Spread.LoadDocument(AppPath() & "MachineErrors.xlsx")
        End Select

    End Sub

    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        Select Case Common.FromWhere
            Case "LanesMilesHours"
                mMain.LoadPage(mMain.States.LanesMilesHours, Me)
            Case "DownLoadHistory"
                mMain.LoadPage(mMain.States.DownloadHistory, Me)
            Case "OperatingHistory"
                mMain.LoadPage(mMain.States.OperatingHistory, Me)
            Case "MachineErrors"
                mMain.LoadPage(mMain.States.MachineErrors, Me)
        End Select
        ' With FromWhere cleared, a second back or exit request matches no case and loads no page.
        Common.FromWhere = ""
    End Sub
    ''' <summary>
    ''' Exit behaves exactly like back: it returns to the calling page and does not close the
    ''' application.
    ''' </summary>
    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        Select Case Common.FromWhere
            Case "LanesMilesHours"
                mMain.LoadPage(mMain.States.LanesMilesHours, Me)
            Case "DownLoadHistory"
                mMain.LoadPage(mMain.States.DownloadHistory, Me)
            Case "OperatingHistory"
                mMain.LoadPage(mMain.States.OperatingHistory, Me)
            Case "MachineErrors"
                mMain.LoadPage(mMain.States.MachineErrors, Me)
        End Select
        Common.FromWhere = ""
    End Sub

#Region "Bar buttons"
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

#Region "Moving"
    ''' <summary>
    ''' posX and posY hold the cursor's offset from mMain's top-left corner at mouse-down, and drag
    ''' stays True until mouse-up.
    ''' </summary>
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseUp, MyBase.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Header.MouseMove, MyBase.MouseMove
        If drag Then
            ' For example, a mouse-down at screen point (500,300) with mMain at (400,200) gives
            ' offsets (100,100). Moving the cursor to (520,330) then puts the window at (420,230).
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Header.MouseDown, MyBase.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub
#End Region
#End Region

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim wb As DevExpress.Spreadsheet.IWorkbook = Spread.Document
        Dim UWS As DevExpress.Spreadsheet.Worksheet = wb.Worksheets(0)
        UWS.ActiveView.Orientation = DevExpress.Spreadsheet.PageOrientation.Default
        ' FitToPage scales the first worksheet to fit the printed page.
        UWS.PrintOptions.FitToPage = True

        Dim printControl1 As New PrintControl
        Dim Printer As New PrintingSystem
        Dim link As New PrintableComponentLink
        link.Component = wb

        ' The link has to be in the printing system's Links collection before it can be printed.
        Printer.Links.Add(link)
        printControl1.PrintingSystem = Printer

        'Set margins of the Print Preview.
        link.Margins.Left = 0
        link.Margins.Right = 0
        link.Margins.Top = 0
        link.Margins.Bottom = 0

        Try
            ' Printing goes straight to the printer named by DefaultPrinterName, with no dialog.
            ' Any exception is shown as a balloon, and Finally disposes all three objects either
            ' way.
            link.Print(DefaultPrinterName())
        Catch ex As Exception
            doBalloon(ex.Message, 3)
        Finally
            link.Dispose()
            Printer.Dispose()
            printControl1.Dispose()
        End Try
    End Sub

    Private Sub btnPDF_Click(sender As Object, e As EventArgs) Handles btnPDF.Click
        ' The Reports folder under AppPath is created if it does not exist.
        If Directory.Exists(AppPath() & "Reports") = False Then Directory.CreateDirectory(AppPath() & "Reports")
        Dim options As New DevExpress.XtraPrinting.PdfExportOptions()
        ' The Integer 1 converts implicitly to the page-range string "1", so only the first page
        ' is exported.
        options.PageRange = 1
        ' The output file name is LanesMilesHours.pdf whichever report is loaded.
        Spread.ExportToPdf(AppPath() & "Reports\LanesMilesHours.pdf", options)
        Try
            ' Any failure to open the exported file is silently ignored.
            Process.Start(AppPath() & "Reports\LanesMilesHours.pdf")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hovering enlarges the label font to 24, and leaving restores it to 20. DirectCast throws if
    ''' the sender is not a LabelControl.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseEnter, btnPDF.MouseEnter
        Dim LC As DevExpress.XtraEditors.LabelControl = DirectCast(sender, DevExpress.XtraEditors.LabelControl)
        LC.Font = HoverFont(LC.Font.FontFamily, 24)
    End Sub
    Private Sub PlusMinusButtons_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.MouseLeave, btnPDF.MouseLeave
        Dim LC As DevExpress.XtraEditors.LabelControl = DirectCast(sender, DevExpress.XtraEditors.LabelControl)
        LC.Font = HoverFont(LC.Font.FontFamily, 20)
    End Sub
End Class
