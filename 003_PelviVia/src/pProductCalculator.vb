' Shows one of five spreadsheet calculators inside the main window, picked by a row of label
' buttons, and lets the page header move, resize or close that window. Each button calls SetGrid
' with a fixed index. SetGrid hides every grid and shows the chosen one. It opens that grid's
' workbook only the first time, using the grdClicked flags to remember which grids are already
' loaded. The header and page mouse events share the drag fields so the window can be moved by
' dragging.
Imports DevExpress.XtraEditors
Imports FarPoint.Win.Spread

Public Class pProductCalculator
    ''' <summary>
    ''' Offset from the window's top-left corner to the cursor, captured on mouse down so the window
    ''' keeps the same grab point while dragging.
    ''' </summary>
    Private posX As Integer
    Private posY As Integer
    Private drag As Boolean
    Dim grdList As New ArrayList
    ''' <summary>
    ''' Five load flags, indexed 0 to 4 to match the SetGrid cases; 1 means that grid's workbook has
    ''' already been opened.
    ''' </summary>
    Dim grdClicked(4) As Integer
    Private Sub pProductCalculator_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Must run before any SetGrid call, because SetGrid hides the grids by walking grdList.
        LoadList()
        ' Only flags 0 to 3 are set here; flag 4 starts at zero as a new Integer array element.
        For i As Integer = 0 To 3
            grdClicked(i) = 0
        Next
    End Sub

#Region "Navigation"
    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        mMain.LoadPage(mMain.States.Tools, Me)
    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        CloseBradatix()
    End Sub

    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        ' Toggles between maximized and normal on each request.
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub
#End Region

#Region "Drag & Drop"
    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp, Header.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Example: window Left 100 and cursor X 150 at mouse down give posX 50, so moving the cursor
    ''' to X 300 puts Left at 250.
    ''' </summary>
    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove, Header.MouseMove
        If drag Then
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        ' Resets the cursor on every move, whether or not a drag is in progress.
        Cursor = Cursors.Default
    End Sub


    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown, Header.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub
#End Region

    ''' <summary>
    ''' The list is only used to hide all grids; SetGrid reaches the grid to show by name, not
    ''' through this list.
    ''' </summary>
    Private Sub LoadList()
        grdList.Add(grdConditioner)
        grdList.Add(grdConcentratedCleaner)
        grdList.Add(grdSuperConcentratedCleaner)
        grdList.Add(grdFlexCartridge)
        grdList.Add(grdCloth)
    End Sub

#Region "GridMenu"
    Private Sub btnConditioner_Click(sender As Object, e As EventArgs) Handles btnConditioner.Click
        SetGrid(0)
    End Sub

    Private Sub btnConcentratedCleaner_Click(sender As Object, e As EventArgs) Handles btnConcentratedCleaner.Click
        SetGrid(1)
    End Sub
    Private Sub btnSuperConcentratedCleaner_Click(sender As Object, e As EventArgs) Handles btnSuperConcentratedCleaner.Click
        SetGrid(2)
    End Sub

    Private Sub btnFlexCartridge_Click(sender As Object, e As EventArgs) Handles btnFlexCartridge.Click
        SetGrid(3)
    End Sub

    Private Sub btnCloth_Click(sender As Object, e As EventArgs) Handles btnCloth.Click
        SetGrid(4)
    End Sub

    ''' <summary>
    ''' Valid indices are 0 to 4, one per button; any other value matches no case and fails at the
    ''' flag write.
    ''' </summary>
    Private Sub SetGrid(ByVal gIndex As Integer)
        For Each gs As FpSpread In grdList
            gs.Visible = False
        Next
        ' Lets the hidden grids repaint before a possibly slow workbook load.
        Application.DoEvents()
        Select Case gIndex
            Case 0
                grdConditioner.Visible = True
                ' Already loaded, so just showing the grid is enough and the workbook is not
                ' reopened.
                If grdClicked(0) = 1 Then Exit Sub
                grdConditioner.OpenExcel(AppPath() & "ConditionerCalc.xlsx")
                ' Trims the sheet to a fixed size after loading and turns off the tab strip so no
                ' other sheets or new tabs can be reached.
                grdConditioner.ActiveSheet.ColumnCount = 9
                grdConditioner.ActiveSheet.RowCount = 23
                grdConditioner.TabStripInsertTab = False
                grdConditioner.TabStripPolicy = TabStripPolicy.Never
            Case 1
                grdConcentratedCleaner.Visible = True
                If grdClicked(1) = 1 Then Exit Sub
                grdConcentratedCleaner.OpenExcel(AppPath() & "ConcentratedCleaner.xlsx")
                grdConcentratedCleaner.ActiveSheet.ColumnCount = 9
                grdConcentratedCleaner.ActiveSheet.RowCount = 23

                grdConcentratedCleaner.TabStripInsertTab = False
                grdConcentratedCleaner.TabStripPolicy = TabStripPolicy.Never
            Case 2
                grdSuperConcentratedCleaner.Visible = True
                If grdClicked(2) = 1 Then Exit Sub
                grdSuperConcentratedCleaner.OpenExcel(AppPath() & "SuperConcentratedCleaner.xlsx")
                ' Each workbook gets its own fixed size; this one is 10 columns by 22 rows.
                grdSuperConcentratedCleaner.ActiveSheet.ColumnCount = 10
                grdSuperConcentratedCleaner.ActiveSheet.RowCount = 22
                grdSuperConcentratedCleaner.TabStripInsertTab = False
                grdSuperConcentratedCleaner.TabStripPolicy = TabStripPolicy.Never
            Case 3
                grdFlexCartridge.Visible = True
                If grdClicked(3) = 1 Then Exit Sub
                grdFlexCartridge.OpenExcel(AppPath() & "FlexCartridgeConditioner.xlsx")
                grdFlexCartridge.ActiveSheet.ColumnCount = 8
                grdFlexCartridge.ActiveSheet.RowCount = 23
                grdFlexCartridge.TabStripInsertTab = False
                grdFlexCartridge.TabStripPolicy = TabStripPolicy.Never
            Case 4
                grdCloth.Visible = True
                If grdClicked(4) = 1 Then Exit Sub
                grdCloth.OpenExcel(AppPath() & "FlexCloth.xlsx")
                grdCloth.ActiveSheet.ColumnCount = 8
                grdCloth.ActiveSheet.RowCount = 22
                grdCloth.ActiveSheet.GrayAreaBackColor = Color.FromArgb(60, 60, 60)

                grdCloth.TabStripInsertTab = False
                grdCloth.TabStripPolicy = TabStripPolicy.Never
        End Select
        ' Reached only on first load, because the early exits skip it; a second click then only
        ' shows the grid.
        grdClicked(gIndex) = 1
    End Sub


    ''' <summary>
    ''' Hover effect: the font is rebuilt in the same family at size 20, and MouseLeave restores
    ''' size 16.
    ''' </summary>
    Private Sub GridButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnConditioner.MouseEnter, btnConcentratedCleaner.MouseEnter, btnSuperConcentratedCleaner.MouseEnter, btnFlexCartridge.MouseEnter
        Dim ulbButton As LabelControl = sender
        ulbButton.Font = New Drawing.Font(ulbButton.Font.FontFamily, 20)
    End Sub

    Private Sub GridButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnConditioner.MouseLeave, btnConcentratedCleaner.MouseLeave, btnSuperConcentratedCleaner.MouseLeave, btnFlexCartridge.MouseLeave
        Dim ulbButton As LabelControl = sender
        ulbButton.Font = New Drawing.Font(ulbButton.Font.FontFamily, 16)
    End Sub


#End Region


End Class
