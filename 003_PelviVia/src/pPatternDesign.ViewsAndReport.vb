' Event handlers and report building for the pattern-design control: applying one tank choice to
' all forward or reverse loads, preset 3D lane camera angles, resizing the tab area per selected
' tab, and producing a PDF report. The report path saves the pattern, restyles the grids to black
' on white, captures several controls as JPEG files in AppPath, then restores the screen styling.
' It fills cells of the StandardReport.xlsx template, inserts those images, saves MyReport.xlsx,
' converts it to Reports\MyReport.pdf and opens that file. All of this works on the shared
' mPattern and the on-screen grids. Report steps depend on C1Tab.SelectedIndex, because changing
' it runs C1Tab_SelectedIndexChanged, which resizes the tab area and builds graphs.
Imports FarPoint.Win.Spread
Imports System.IO
Imports Syncfusion.XlsIO
Imports System.Threading

Partial Public Class pPatternDesign
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Applies the dialog's choice to every forward load, then redraws. TankSelected 0, 1 or 2 puts
    ''' every load on that tank index. Values 3 and 4 alternate between tank indexes 0 and 1,
    ''' decided per load by Common.IsOdd(i). A value of -1 returns before the grid refresh, so
    ''' nothing is redrawn. Any other value matches no Case and only redraws the grid. With an empty
    ''' Forwards collection the loops do nothing.
    ''' </summary>
    Private Sub EditTankForAllForwardLoadsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditTankForAllForwardLoadsToolStripMenuItem.Click
        Dim SelectionForm As New TankPerAllLoadSelection(MachineFunctions.Direction.Forward)
        SelectionForm.ShowDialog()

        Select Case SelectionForm.TankSelected

            Case 0
                'tank1
                For i = 0 To mPattern.Forwards.Count - 1
                    mPattern.Forwards.EditTank(i, 0, GetTankText(0))
                Next
            Case 1
                'tank2
                For i = 0 To mPattern.Forwards.Count - 1
                    mPattern.Forwards.EditTank(i, 1, GetTankText(1))
                Next
            Case 2
                'tank3
                For i = 0 To mPattern.Forwards.Count - 1
                    mPattern.Forwards.EditTank(i, 2, GetTankText(2))
                Next

            Case 3
                'alternating starting with tank1
                For i = 0 To mPattern.Forwards.Count - 1
                    ' For code 3, loads where IsOdd returns 0 get tank index 0 and the rest get
                    ' index 1; code 4 swaps the two indexes.
                    If Common.IsOdd(i) = 0 Then
                        mPattern.Forwards.EditTank(i, 0, GetTankText(0))
                    Else
                        mPattern.Forwards.EditTank(i, 1, GetTankText(1))
                    End If
                Next

            Case 4
                'alternating starting with tank2
                For i = 0 To mPattern.Forwards.Count - 1
                    If Common.IsOdd(i) = 0 Then
                        mPattern.Forwards.EditTank(i, 1, GetTankText(1))
                    Else
                        mPattern.Forwards.EditTank(i, 0, GetTankText(0))
                    End If
                Next

            Case -1
                Exit Sub

        End Select

        ' The sheet is rebuilt from the edited collection so the new tank text shows. The
        ' selection is then cleared.
        SetGrid(fpForward, mPattern.Forwards)
        fpForward.Sheets(0).ClearSelection()

    End Sub

    ''' <summary>
    ''' Mirrors the forward handler on mPattern.Reverses and FpReverse, using the same selection
    ''' codes and the same -1 early exit.
    ''' </summary>
    Private Sub EditTankForAllReverseLoadsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditTankForAllReverseLoadsToolStripMenuItem.Click
        Dim SelectionForm As New TankPerAllLoadSelection(MachineFunctions.Direction.Reverse)
        SelectionForm.ShowDialog()

        Select Case SelectionForm.TankSelected

            Case 0
                'tank1
                For i = 0 To mPattern.Reverses.Count - 1
                    mPattern.Reverses.EditTank(i, 0, GetTankText(0))
                Next
            Case 1
                'tank2
                For i = 0 To mPattern.Reverses.Count - 1
                    mPattern.Reverses.EditTank(i, 1, GetTankText(1))
                Next
            Case 2
                'tank3
                For i = 0 To mPattern.Reverses.Count - 1
                    mPattern.Reverses.EditTank(i, 2, GetTankText(2))
                Next

            Case 3
                'alternating starting with tank1
                For i = 0 To mPattern.Reverses.Count - 1
                    If Common.IsOdd(i) = 0 Then
                        mPattern.Reverses.EditTank(i, 0, GetTankText(0))
                    Else
                        mPattern.Reverses.EditTank(i, 1, GetTankText(1))
                    End If
                Next

            Case 4
                'alternating starting with tank2
                For i = 0 To mPattern.Reverses.Count - 1
                    If Common.IsOdd(i) = 0 Then
                        mPattern.Reverses.EditTank(i, 1, GetTankText(1))
                    Else
                        mPattern.Reverses.EditTank(i, 0, GetTankText(0))
                    End If
                Next

            Case -1
                Exit Sub

        End Select

        SetGrid(FpReverse, mPattern.Reverses)
        FpReverse.Sheets(0).ClearSelection()

    End Sub
    ''' <summary>
    ''' Each preset sets all three rotation axes, so no angle from the previous view carries over.
    ''' Every preset keeps RotationY at 0, and the sign of RotationZ picks the side: -90 here, +90
    ''' for the left view.
    ''' </summary>
    Private Sub BtnRight90_Click(sender As Object, e As EventArgs) Handles BtnRight90.Click
        Lane3D.ChartArea.View.RotationX = 90
        Lane3D.ChartArea.View.RotationY = 0
        Lane3D.ChartArea.View.RotationZ = -90

    End Sub

    Private Sub BtnLeft90_Click(sender As Object, e As EventArgs) Handles BtnLeft90.Click
        Lane3D.ChartArea.View.RotationX = 90
        Lane3D.ChartArea.View.RotationY = 0
        Lane3D.ChartArea.View.RotationZ = 90

    End Sub

    ''' <summary>
    ''' The 45-degree side views use RotationX 75 rather than the 90 of the side and front views.
    ''' </summary>
    Private Sub BtnRight45_Click(sender As Object, e As EventArgs) Handles BtnRight45.Click
        Lane3D.ChartArea.View.RotationX = 75
        Lane3D.ChartArea.View.RotationY = 0
        Lane3D.ChartArea.View.RotationZ = -45

    End Sub

    Private Sub BtnLeft45_Click(sender As Object, e As EventArgs) Handles BtnLeft45.Click
        Lane3D.ChartArea.View.RotationX = 75
        Lane3D.ChartArea.View.RotationY = 0
        Lane3D.ChartArea.View.RotationZ = 45

    End Sub
    Private Sub BtnFront0_Click(sender As Object, e As EventArgs) Handles BtnFront0.Click
        Lane3D.ChartArea.View.RotationX = 90
        Lane3D.ChartArea.View.RotationY = 0
        Lane3D.ChartArea.View.RotationZ = 0

    End Sub

    ''' <summary>
    ''' Front45 uses X 80 with a small Z turn of -20. Overhead, below, uses X 15 with Z -75.
    ''' </summary>
    Private Sub BtnFront45_Click(sender As Object, e As EventArgs) Handles BtnFront45.Click
        Lane3D.ChartArea.View.RotationX = 80
        Lane3D.ChartArea.View.RotationY = 0
        Lane3D.ChartArea.View.RotationZ = -20

    End Sub
    Private Sub BtnOverhead_Click(sender As Object, e As EventArgs) Handles BtnOverhead.Click
        Lane3D.ChartArea.View.RotationX = 15
        Lane3D.ChartArea.View.RotationY = 0
        Lane3D.ChartArea.View.RotationZ = -75
    End Sub

    ''' <summary>
    ''' Expanded gives a 943x730 area with its top at 350, reaching down to 1080. Collapsed gives
    ''' 943x239 with its top at 529, reaching down to 768. In both cases the left edge follows
    ''' fpForward.Left. The position is built as a Size and converted to a Point with CType.
    ''' </summary>
    Private Sub SetTabSizeLocation(ByVal Expanded As Boolean)

        If Expanded = True Then
            Dim SizeExpanded As New System.Drawing.Size(943, 730)
            Dim LocationExpanded As New System.Drawing.Size(fpForward.Left, 350)
            C1Tab.Size = SizeExpanded
            C1Tab.Location = CType(LocationExpanded, Point)
        Else
            Dim SizeCollapsed As New System.Drawing.Size(943, 239)
            Dim LocationCollapsed As New System.Drawing.Size(fpForward.Left, 529)
            C1Tab.Size = SizeCollapsed
            C1Tab.Location = CType(LocationCollapsed, Point)
        End If

    End Sub

    ''' <summary>
    ''' Tab 3 collapses the area and rebuilds the composite graph. Tab 4 expands it for the 3D view.
    ''' Every other tab collapses it. DoStandardReport sets SelectedIndex in code, which also runs
    ''' this handler.
    ''' </summary>
    Private Sub C1Tab_SelectedIndexChanged(sender As Object, e As EventArgs) Handles C1Tab.SelectedIndexChanged

        Select Case Me.C1Tab.SelectedIndex

            Case 3
                SetTabSizeLocation(False)

                PopulateCompositeGraph()

            Case 4
                SetTabSizeLocation(True)
                ' DoEvents lets the resize be processed before the two 3D graphs are built. Invoke
                ' from the UI thread runs each graph call at once, in order, before
                ' Populate3DGraph.
                Application.DoEvents()
                Me.Invoke(New Action(Sub() Graph3DForward()))
                Me.Invoke(New Action(Sub() Graph3DReverse()))
                Populate3DGraph()
            Case Else
                SetTabSizeLocation(False)

        End Select

    End Sub
    ''' <summary>
    ''' Sets one colour on all eleven feet labels at once. The labels are black in report style and
    ''' white in screen style.
    ''' </summary>
    Private Sub SetFeetLabelOverheadForeColor(ByVal c As Color)

        lbl5.ForeColor = c
        lbl10.ForeColor = c
        lbl15.ForeColor = c
        lbl20.ForeColor = c
        lbl25.ForeColor = c
        lbl30.ForeColor = c
        lbl35.ForeColor = c
        lbl40.ForeColor = c
        lbl45.ForeColor = c
        lbl50.ForeColor = c
        lbl55.ForeColor = c

    End Sub
    ''' <summary>
    ''' Switches a grid to white background and black text so its captured bitmap prints cleanly.
    ''' UndoGridStyleForReport reverses each setting. Every call also whitens tbOverhead and
    ''' blackens the feet labels, whichever grid is passed. Fonts are bolded for every grid except
    ''' grdTrackZone, which keeps its own fonts.
    ''' </summary>
    Private Sub SetGridStyleForReport(ByVal grd As FpSpread)

        grd.ActiveSheet.ClearSelection()

        Dim stInfo As StyleInfo = New StyleInfo()
        stInfo.Font = New Font(familyName:="Segoe UI", emSize:=9, style:=FontStyle.Bold)

        Dim stInfoHeader As StyleInfo = New StyleInfo()
        stInfoHeader.Font = New Font(familyName:="Segoe UI", emSize:=7, style:=FontStyle.Bold)

        Dim hGridLine As GridLine = New GridLine(GridLineType.Flat, Color.White)
        grd.ActiveSheet.HorizontalGridLine = hGridLine
        grd.ActiveSheet.GrayAreaBackColor = Color.White

        Dim gridLineCornerRow As GridLine = New GridLine(GridLineType.None)
        grd.ActiveSheet.RowHeader.HorizontalGridLine = gridLineCornerRow

        grd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        tbOverhead.BackColor = Color.White

        SetFeetLabelOverheadForeColor(Color.Black)

        ' Row header colours are set row by row, over every row of the active sheet.
        For i As Integer = 0 To grd.ActiveSheet.Rows.Count - 1

            grd.ActiveSheet.RowHeader.Rows(i).BackColor = Color.White
            grd.ActiveSheet.RowHeader.Rows(i).ForeColor = Color.Black

        Next

        For i As Integer = 0 To grd.ActiveSheet.ColumnCount - 1

            grd.ActiveSheet.ColumnHeader.Columns(i).BackColor = Color.White
            grd.ActiveSheet.ColumnHeader.Columns(i).ForeColor = Color.Black

            If grd IsNot grdTrackZone Then
                grd.ActiveSheet.ColumnHeader.Columns(i).Font = stInfoHeader.Font
            End If

        Next

        ' Every cell is styled individually, so the work grows with rows times columns.
        For i As Integer = 0 To grd.ActiveSheet.ColumnCount - 1

            For j As Integer = 0 To grd.ActiveSheet.Rows.Count - 1

                grd.ActiveSheet.Cells(j, (i)).BackColor = Color.White
                grd.ActiveSheet.Cells(j, (i)).ForeColor = Color.Black

                If grd IsNot grdTrackZone Then
                    grd.ActiveSheet.Cells(j, (i)).Font = stInfo.Font
                End If

            Next

        Next

        grd.ActiveSheet.SheetCorner.AlternatingRows(0).BackColor = Color.White


    End Sub
    ''' <summary>
    ''' Restores the dark screen style: 64,64,64 backgrounds with white text, black column headers,
    ''' light-gray flat horizontal lines and Regular fonts. grdTrackZone is again left with its own
    ''' fonts.
    ''' </summary>
    Private Sub UndoGridStyleForReport(ByVal grd As FpSpread)

        Dim stInfo As StyleInfo = New StyleInfo()
        stInfo.Font = New Font(familyName:="Segoe UI", emSize:=9, style:=FontStyle.Regular)

        Dim stInfoHeader As StyleInfo = New StyleInfo()
        stInfoHeader.Font = New Font(familyName:="Segoe UI", emSize:=7, style:=FontStyle.Regular)

        Dim hGridLine As GridLine = New GridLine(GridLineType.Flat, Color.LightGray)
        grd.ActiveSheet.HorizontalGridLine = hGridLine
        grd.ActiveSheet.GrayAreaBackColor = Color.FromArgb(64, 64, 64)

        Dim gridLineCornerRow As GridLine = New GridLine(GridLineType.Flat)
        grd.ActiveSheet.RowHeader.HorizontalGridLine = gridLineCornerRow

        grd.BorderStyle = System.Windows.Forms.BorderStyle.None

        tbOverhead.BackColor = Color.Gray

        SetFeetLabelOverheadForeColor(Color.White)

        For i As Integer = 0 To grd.ActiveSheet.Rows.Count - 1

            grd.ActiveSheet.RowHeader.Rows(i).BackColor = Color.FromArgb(64, 64, 64)
            grd.ActiveSheet.RowHeader.Rows(i).ForeColor = Color.White

        Next

        For i As Integer = 0 To grd.ActiveSheet.ColumnCount - 1

            grd.ActiveSheet.ColumnHeader.Columns(i).BackColor = Color.Black
            grd.ActiveSheet.ColumnHeader.Columns(i).ForeColor = Color.White

            If grd IsNot grdTrackZone Then
                grd.ActiveSheet.ColumnHeader.Columns(i).Font = stInfoHeader.Font
            End If

        Next

        For i As Integer = 0 To grd.ActiveSheet.ColumnCount - 1

            For j As Integer = 0 To grd.ActiveSheet.Rows.Count - 1

                grd.ActiveSheet.Cells(j, (i)).BackColor = Color.FromArgb(64, 64, 64)
                grd.ActiveSheet.Cells(j, (i)).ForeColor = Color.White

                If grd IsNot grdTrackZone Then
                    grd.ActiveSheet.Cells(j, (i)).Font = stInfo.Font
                End If

            Next

        Next


        grd.ActiveSheet.SheetCorner.AlternatingRows(0).BackColor = Color.Black

    End Sub
    ''' <summary>
    ''' Builds the report only if SavePattern(False) returns True. Otherwise it shows a balloon and
    ''' stops before any file is touched. Fixed file names in AppPath are overwritten on each run:
    ''' lane, fpForward, fpReverse, comp and Track JPEGs, and MyReport.xlsx.
    ''' </summary>
    Private Sub DoStandardReport()

        If SavePattern(False) = False Then
            Common.doBalloon("Pattern not completed, Report cannot be generated.", 4)
            Exit Sub
        End If

        KillAdobe()

        Dim xlEngine As ExcelEngine = New ExcelEngine()

        ' The template is opened from AppPath. Worksheet 0 receives every value and picture
        ' written below.
        Dim workbook As IWorkbook = xlEngine.Excel.Workbooks.Open(AppPath() & "StandardReport.xlsx")

        Dim worksheet As IWorksheet = workbook.Worksheets(0)

        ' Setting tab index 2 raises SelectedIndexChanged, whose Case Else collapses the tab area
        ' before the captures.
        C1Tab.SelectedIndex = 2

        SetGridStyleForReport(fpForward)

        SetGridStyleForReport(FpReverse)

        SetGridStyleForReport(grdTrackZone)

        ' DoEvents followed by a short sleep gives the restyled controls a chance to repaint
        ' before Hardcopy.CreateBitmap captures them. Each capture is saved as JPEG and its bitmap
        ' released by Using.
        Application.DoEvents()

        Thread.Sleep(100)

        Using bmp = Hardcopy.CreateBitmap(tbOverhead)
            bmp.Save(AppPath() & "lane.jpg")
        End Using

        Application.DoEvents()

        Thread.Sleep(100)

        Using bmp = Hardcopy.CreateBitmap(fpForward)
            bmp.Save(AppPath() & "fpForward.jpg")
        End Using

        Application.DoEvents()

        Thread.Sleep(100)

        Using bmp = Hardcopy.CreateBitmap(FpReverse)
            bmp.Save(AppPath() & "fpReverse.jpg")
        End Using

        ' The forward and reverse grids return to screen style once captured. grdTrackZone stays
        ' in report style until after its own capture on tab 1.
        UndoGridStyleForReport(fpForward)

        UndoGridStyleForReport(FpReverse)

        ' Moving to tab 3 runs PopulateCompositeGraph through the SelectedIndexChanged handler, so
        ' Chart is populated before it is captured.
        C1Tab.SelectedIndex = 3

        Application.DoEvents()

        Using bmp = Hardcopy.CreateBitmap(Chart)
            bmp.Save(AppPath() & "comp.jpg")
        End Using

        Thread.Sleep(100)

        ' Tab 1 is selected so grdTrackZone is shown for its capture.
        C1Tab.SelectedIndex = 1

        Application.DoEvents()

        Using bmp = Hardcopy.CreateBitmap(grdTrackZone)
            bmp.Save(AppPath() & "Track.jpg")
        End Using

        Thread.Sleep(100)

        UndoGridStyleForReport(grdTrackZone)

        Application.DoEvents()

        'DATA SHEET 0
        'Load Info
        worksheet.SetValue(2, 3, mPattern.Pattern)
        ' XlsIO row and column numbers are 1-based, so (4, 4) is cell D4 and (4, 8) is H4. The
        ' pattern name above goes to C2.
        worksheet.SetValue(4, 4, mPattern.Travel.ToString)
        worksheet.SetValue(4, 8, mPattern.AdvanceBufferDrop.ToString)

        'Oil Calcs
        Select Case mMachine
            ' Tank-selection text goes to D6 only for the two coating machines. All three model
            ' branches write the same value. For any other machine, D6 keeps whatever the template
            ' holds.
            Case MachineFunctions.Machine.FlexCoating, MachineFunctions.Machine.WalkerCoating

                Select Case mModel
                    Case MachineFunctions.MachineAndModel.WalkerF15C, 104
                        worksheet.SetValue(6, 4, SetTankSelectionText(mPattern.TankSelection))

                    Case MachineFunctions.MachineAndModel.FLEXF15C, 204
                        worksheet.SetValue(6, 4, SetTankSelectionText(mPattern.TankSelection))

                    Case Else
                        worksheet.SetValue(6, 4, SetTankSelectionText(mPattern.TankSelection))

                End Select

        End Select


        ' The two conditioner values go to H6 and L6.
        worksheet.SetValue(6, 8, mPattern.TankACondioner)
        worksheet.SetValue(6, 12, mPattern.TankBCondioner)

        ' L4 holds the single per-load volume, for example FVPB 50 gives "50 ul". When
        ' MicsPerLoadOnOff is not 0, L4 reads "Multi ul" instead.
        If mPattern.MicsPerLoadOnOff = 0 Then
            worksheet.SetValue(4, 12, mPattern.FVPB.ToString & " ul")
        Else
            worksheet.SetValue(4, 12, "Multi ul")
        End If

        ' The four buffer speed settings are joined into one line in B35, for example "Buffer RPM:
        ' 4 = 800 | 3 = 600 | 2 = 400| 1 = 200". The notes text goes in B36.
        Dim strBufferRPMs = "Buffer RPM: 4 = " & My.Settings.BufferSpeed4 & " | 3 = " & My.Settings.BufferSpeed3 & " | 2 = " & My.Settings.BufferSpeed2 & "| 1 = " & My.Settings.BufferSpeed1
        worksheet.SetValue(35, 2, strBufferRPMs)

        worksheet.SetValue(36, 2, txtNotes.Text)

        ' Cleaner cells F32 to F34 are filled only when both ShowCleanerData and CleanerUpgrade
        ' are True. Otherwise each of them gets "NA".
        If My.Settings.ShowCleanerData = False Then
            worksheet.SetValue(32, 6, "NA")
            worksheet.SetValue(33, 6, "NA")
            worksheet.SetValue(34, 6, "NA")
        Else
            If My.Settings.CleanerUpgrade = True Then
                Dim tempCleanerRatio = SetCleanerRatioText(mPattern.CleanerRatioMainMix)
                ' Apostrophes are stripped from the ratio text, which is then written with SetText
                ' so it stays text.
                tempCleanerRatio = tempCleanerRatio.Replace("'", "")
                worksheet.SetText(32, 6, tempCleanerRatio)
                tempCleanerRatio = SetCleanerRatioText(mPattern.CleanerRatioBackEndMix)
                tempCleanerRatio = tempCleanerRatio.Replace("'", "")

                worksheet.SetText(33, 6, tempCleanerRatio)

                worksheet.SetValue(34, 6, mPattern.CleanerRatioBackEndDistance.ToString)
            Else
                worksheet.SetValue(32, 6, "NA")
                worksheet.SetValue(33, 6, "NA")
                worksheet.SetValue(34, 6, "NA")
            End If

        End If

        ReportOilTotals(worksheet, mPattern.MicsPerLoadOnOff)

        'Forward & Reverse
        Dim fwdData As Syncfusion.XlsIO.IPictureShape = workbook.Worksheets(0).Pictures.AddPicture(8, 2, AppPath() & "fpForward.jpg")

        ' The forward grid image sits at B8 and the reverse one at B20, each framed with a single
        ' line and sized 390x220.
        fwdData.Line.Style = Syncfusion.XlsIO.ExcelShapeLineStyle.Line_Single
        fwdData.Width = 390

        fwdData.Height = 220

        Dim revData As Syncfusion.XlsIO.IPictureShape = workbook.Worksheets(0).Pictures.AddPicture(20, 2, AppPath() & "fpReverse.jpg")

        revData.Line.Style = Syncfusion.XlsIO.ExcelShapeLineStyle.Line_Single
        revData.Width = 390

        revData.Height = 220

        'Lane MAKE IMAGE ROTATE IT AND PASTE IT
        Dim img As New Bitmap(Common.AppPath & "lane.jpg")
        ' Rotating 270 degrees turns the captured overhead lane upright. It is then placed at J8
        ' as a 200x750 strip.
        img.RotateFlip(RotateFlipType.Rotate270FlipNone)

        Dim laneData As Syncfusion.XlsIO.IPictureShape = workbook.Worksheets(0).Pictures.AddPicture(8, 10, img)
        laneData.Width = 200

        laneData.Height = 750

        'Speed Graph
        Dim GraphData As Syncfusion.XlsIO.IPictureShape = workbook.Worksheets(0).Pictures.AddPicture(44, 2, AppPath() & "comp.jpg")
        ' The composite chart goes to B44 at 700x200, and the track-zone image to B41 at 450x65.
        GraphData.Width = 700

        GraphData.Height = 200

        'Track Graph
        Dim TrackData As Syncfusion.XlsIO.IPictureShape = workbook.Worksheets(0).Pictures.AddPicture(41, 2, AppPath() & "Track.jpg")
        TrackData.Width = 450

        TrackData.Height = 65

        ' Any previous MyReport.xlsx is deleted before SaveAs writes the new workbook.
        If File.Exists(AppPath() & "MyReport.xlsx") Then
            File.Delete(AppPath() & "MyReport.xlsx")
        End If

        'Save the workbook in Xlsx format.
        workbook.SaveAs(AppPath() & "MyReport.xlsx")

        ' The rotated lane bitmap is released only after the workbook has been saved. The workbook
        ' and engine are closed before the PDF converter opens the saved file.
        img.Dispose()

        workbook.Close()
        xlEngine.Dispose()

        ' The PDF is produced from the saved xlsx with all columns fitted on one page, grid lines
        ' hidden and high-quality image export.
        Dim pdfConverter As Syncfusion.ExcelToPdfConverter.ExcelToPdfConverter
        pdfConverter = New Syncfusion.ExcelToPdfConverter.ExcelToPdfConverter(AppPath() & "MyReport.xlsx")

        Dim pdfDocument As Syncfusion.Pdf.PdfDocument = New Syncfusion.Pdf.PdfDocument

        Dim settings As Syncfusion.ExcelToPdfConverter.ExcelToPdfConverterSettings = New Syncfusion.ExcelToPdfConverter.ExcelToPdfConverterSettings()
        settings.LayoutOptions = Syncfusion.ExcelToPdfConverter.LayoutOptions.FitAllColumnsOnOnePage
        settings.TemplateDocument = pdfDocument
        settings.DisplayGridLines = Syncfusion.ExcelToPdfConverter.GridLinesDisplayStyle.Invisible
        settings.ExportQualityImage = True

        ' Convert returns the finished document, replacing the empty one used as the template. The
        ' Reports folder is created if it is not already there.
        pdfDocument = pdfConverter.Convert(settings)
        Directory.CreateDirectory(AppPath() & "Reports")
        ' Deleting the old PDF throws if another program holds it open. In that case the user is
        ' warned, the document and converter are released, and the method exits without saving a
        ' new PDF.
        Try
            If File.Exists(AppPath() & "Reports\MyReport.pdf") Then
                File.Delete(AppPath() & "Reports\MyReport.pdf")
            End If

        Catch ex As Exception
            Common.doBalloon("A report with this name is Open, Please close report and try again", 5)
            pdfDocument.Close(True)
            pdfConverter.Dispose()
            Exit Sub
        End Try

        ' The PDF is saved under Reports with the fixed name MyReport.pdf, then the document and
        ' converter are released.
        pdfDocument.Save(AppPath() & "Reports\MyReport.pdf")
        pdfDocument.Close(True)
        pdfConverter.Dispose()

        ' The finished PDF opens in the application associated with .pdf files, when there is one.
        Try
            Process.Start(AppPath() & "Reports\MyReport.pdf")
        Catch ex As System.ComponentModel.Win32Exception
            Common.doBalloon("No viewer could open " & AppPath() & "Reports\MyReport.pdf", 5)
        End Try


    End Sub

End Class
