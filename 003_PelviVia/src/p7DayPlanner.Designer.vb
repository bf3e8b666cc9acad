<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class p7DayPlanner
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Header = New PelviVia.Header()
        Me.pnHelp = New System.Windows.Forms.Panel()
        Me.btnCloseHelp = New System.Windows.Forms.Label()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblSelectedInfo = New System.Windows.Forms.Label()
        Me.lblEndLaneNumber = New System.Windows.Forms.Label()
        Me.lblProgramNumber = New System.Windows.Forms.Label()
        Me.lblPattern = New System.Windows.Forms.Label()
        Me.lblPatternName = New System.Windows.Forms.Label()
        Me.lblEdit = New System.Windows.Forms.Label()
        Me.lblTimeText = New System.Windows.Forms.Label()
        Me.lblProgram = New System.Windows.Forms.Label()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblEndLane = New System.Windows.Forms.Label()
        Me.grd = New FarPoint.Win.Spread.FpSpread()
        Me.grd_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblSelectRow = New System.Windows.Forms.Label()
        Me.cboEnd = New System.Windows.Forms.ComboBox()
        Me.cboProgram = New System.Windows.Forms.ComboBox()
        Me.btnMonday = New DevExpress.XtraEditors.LabelControl()
        Me.btnTuesday = New DevExpress.XtraEditors.LabelControl()
        Me.btnWednesday = New DevExpress.XtraEditors.LabelControl()
        Me.btnThursday = New DevExpress.XtraEditors.LabelControl()
        Me.btnFriday = New DevExpress.XtraEditors.LabelControl()
        Me.btnSaturday = New DevExpress.XtraEditors.LabelControl()
        Me.btnSunday = New DevExpress.XtraEditors.LabelControl()
        Me.btnHelp = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnSend = New DevExpress.XtraEditors.LabelControl()
        Me.btnRead = New DevExpress.XtraEditors.LabelControl()
        Me.btnOpen = New DevExpress.XtraEditors.LabelControl()
        Me.btnSave = New DevExpress.XtraEditors.LabelControl()
        Me.lblConnectionStatus = New System.Windows.Forms.Label()
        Me.btnSendAllDays = New DevExpress.XtraEditors.LabelControl()
        Me.pnHelp.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Header
        '
        Me.Header.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.Header.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header.Appearance.Options.UseBackColor = True
        Me.Header.Appearance.Options.UseFont = True
        Me.Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header.Cursor = System.Windows.Forms.Cursors.Default
        Me.Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header.GoToPage = "OIL PATTERNS"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 41)
        Me.Header.TabIndex = 0
        Me.Header.Title = "7 DAY PLANNER"
        '
        'pnHelp
        '
        Me.pnHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnHelp.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.pnHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnHelp.Controls.Add(Me.btnCloseHelp)
        Me.pnHelp.Controls.Add(Me.lblHelp)
        Me.pnHelp.Location = New System.Drawing.Point(216, 125)
        Me.pnHelp.Name = "pnHelp"
        Me.pnHelp.Size = New System.Drawing.Size(763, 449)
        Me.pnHelp.TabIndex = 142
        Me.pnHelp.Visible = False
        '
        'btnCloseHelp
        '
        Me.btnCloseHelp.AutoSize = True
        Me.btnCloseHelp.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseHelp.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseHelp.ForeColor = System.Drawing.Color.White
        Me.btnCloseHelp.Location = New System.Drawing.Point(739, 4)
        Me.btnCloseHelp.Name = "btnCloseHelp"
        Me.btnCloseHelp.Size = New System.Drawing.Size(20, 21)
        Me.btnCloseHelp.TabIndex = 152
        Me.btnCloseHelp.Text = "X"
        '
        'lblHelp
        '
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblHelp.Font = New System.Drawing.Font("Segoe UI Semibold", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblHelp.ForeColor = System.Drawing.Color.White
        Me.lblHelp.Location = New System.Drawing.Point(0, 39)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(763, 410)
        Me.lblHelp.TabIndex = 33
        Me.lblHelp.Text = "Help"
        '
        'Panel2
        '
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblSelectedInfo)
        Me.Panel2.Controls.Add(Me.lblEndLaneNumber)
        Me.Panel2.Controls.Add(Me.lblProgramNumber)
        Me.Panel2.Controls.Add(Me.lblPattern)
        Me.Panel2.Controls.Add(Me.lblPatternName)
        Me.Panel2.Controls.Add(Me.lblEdit)
        Me.Panel2.Controls.Add(Me.lblTimeText)
        Me.Panel2.Controls.Add(Me.lblProgram)
        Me.Panel2.Controls.Add(Me.lblTime)
        Me.Panel2.Controls.Add(Me.lblEndLane)
        Me.Panel2.Location = New System.Drawing.Point(229, 124)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(715, 152)
        Me.Panel2.TabIndex = 143
        '
        'lblSelectedInfo
        '
        Me.lblSelectedInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblSelectedInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblSelectedInfo.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedInfo.ForeColor = System.Drawing.Color.White
        Me.lblSelectedInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSelectedInfo.Location = New System.Drawing.Point(0, 115)
        Me.lblSelectedInfo.Name = "lblSelectedInfo"
        Me.lblSelectedInfo.Size = New System.Drawing.Size(713, 35)
        Me.lblSelectedInfo.TabIndex = 127
        Me.lblSelectedInfo.Text = "Press a light yellow box to activate plus/minus buttons"
        Me.lblSelectedInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEndLaneNumber
        '
        Me.lblEndLaneNumber.BackColor = System.Drawing.Color.LightYellow
        Me.lblEndLaneNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEndLaneNumber.Enabled = False
        Me.lblEndLaneNumber.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.lblEndLaneNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEndLaneNumber.Location = New System.Drawing.Point(628, 63)
        Me.lblEndLaneNumber.Name = "lblEndLaneNumber"
        Me.lblEndLaneNumber.Size = New System.Drawing.Size(77, 48)
        Me.lblEndLaneNumber.TabIndex = 126
        Me.lblEndLaneNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProgramNumber
        '
        Me.lblProgramNumber.BackColor = System.Drawing.Color.LightYellow
        Me.lblProgramNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProgramNumber.Enabled = False
        Me.lblProgramNumber.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgramNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblProgramNumber.Location = New System.Drawing.Point(90, 63)
        Me.lblProgramNumber.Name = "lblProgramNumber"
        Me.lblProgramNumber.Size = New System.Drawing.Size(77, 48)
        Me.lblProgramNumber.TabIndex = 125
        Me.lblProgramNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPattern
        '
        Me.lblPattern.BackColor = System.Drawing.Color.Transparent
        Me.lblPattern.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPattern.ForeColor = System.Drawing.Color.White
        Me.lblPattern.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPattern.Location = New System.Drawing.Point(181, 35)
        Me.lblPattern.Name = "lblPattern"
        Me.lblPattern.Size = New System.Drawing.Size(124, 19)
        Me.lblPattern.TabIndex = 124
        Me.lblPattern.Text = "Pattern:"
        Me.lblPattern.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPatternName
        '
        Me.lblPatternName.BackColor = System.Drawing.Color.Transparent
        Me.lblPatternName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPatternName.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatternName.ForeColor = System.Drawing.Color.White
        Me.lblPatternName.Location = New System.Drawing.Point(181, 63)
        Me.lblPatternName.Name = "lblPatternName"
        Me.lblPatternName.Size = New System.Drawing.Size(441, 48)
        Me.lblPatternName.TabIndex = 123
        '
        'lblEdit
        '
        Me.lblEdit.BackColor = System.Drawing.Color.Transparent
        Me.lblEdit.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblEdit.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblEdit.ForeColor = System.Drawing.Color.White
        Me.lblEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEdit.Location = New System.Drawing.Point(0, 0)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(713, 35)
        Me.lblEdit.TabIndex = 122
        Me.lblEdit.Text = "Values of Selected Row"
        Me.lblEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTimeText
        '
        Me.lblTimeText.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeText.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTimeText.ForeColor = System.Drawing.Color.White
        Me.lblTimeText.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTimeText.Location = New System.Drawing.Point(11, 35)
        Me.lblTimeText.Name = "lblTimeText"
        Me.lblTimeText.Size = New System.Drawing.Size(73, 19)
        Me.lblTimeText.TabIndex = 121
        Me.lblTimeText.Text = "Time:"
        Me.lblTimeText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProgram
        '
        Me.lblProgram.BackColor = System.Drawing.Color.Transparent
        Me.lblProgram.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblProgram.ForeColor = System.Drawing.Color.White
        Me.lblProgram.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblProgram.Location = New System.Drawing.Point(91, 35)
        Me.lblProgram.Name = "lblProgram"
        Me.lblProgram.Size = New System.Drawing.Size(76, 19)
        Me.lblProgram.TabIndex = 117
        Me.lblProgram.Text = "Program:"
        Me.lblProgram.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.Color.Transparent
        Me.lblTime.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.White
        Me.lblTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTime.Location = New System.Drawing.Point(11, 63)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(77, 48)
        Me.lblTime.TabIndex = 120
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEndLane
        '
        Me.lblEndLane.BackColor = System.Drawing.Color.Transparent
        Me.lblEndLane.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblEndLane.ForeColor = System.Drawing.Color.White
        Me.lblEndLane.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEndLane.Location = New System.Drawing.Point(625, 38)
        Me.lblEndLane.Name = "lblEndLane"
        Me.lblEndLane.Size = New System.Drawing.Size(124, 19)
        Me.lblEndLane.TabIndex = 119
        Me.lblEndLane.Text = "End  Lane"
        Me.lblEndLane.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grd
        '
        Me.grd.AccessibleDescription = "grd, Sheet1, Row 0, Column 0, "
        Me.grd.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grd.Enabled = False
        Me.grd.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grd.Location = New System.Drawing.Point(411, 294)
        Me.grd.Name = "grd"
        Me.grd.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grd_Sheet1})
        Me.grd.Size = New System.Drawing.Size(342, 262)
        Me.grd.TabIndex = 144
        Me.grd.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'grd_Sheet1
        '
        Me.grd_Sheet1.Reset()
        Me.grd_Sheet1.SheetName = "Sheet1"
        Me.grd_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grd_Sheet1.ColumnCount = 4
        Me.grd_Sheet1.RowCount = 6
        Me.grd_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Simple1
        '
        'grd_Sheet1.ColumnFooter
        '
        Me.grd_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'grd_Sheet1.ColumnFooterSheetCornerStyle
        '
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'grd_Sheet1.ColumnHeader
        '
        Me.grd_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Time"
        Me.grd_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Program"
        Me.grd_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Start Lane"
        Me.grd_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "End Lane"
        Me.grd_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.DimGray
        Me.grd_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(0).Label = "Time"
        Me.grd_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.DimGray
        Me.grd_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(1).Label = "Program"
        Me.grd_Sheet1.Columns.Get(1).Width = 80.0!
        Me.grd_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.DimGray
        Me.grd_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(2).Label = "Start Lane"
        Me.grd_Sheet1.Columns.Get(2).Width = 100.0!
        Me.grd_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.DimGray
        Me.grd_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(3).Label = "End Lane"
        Me.grd_Sheet1.Columns.Get(3).Width = 100.0!
        Me.grd_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.grd_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.grd_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        '
        'grd_Sheet1.FilterBar
        '
        Me.grd_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.grd_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.grd_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine()
        Me.grd_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.grd_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.grd_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.RowHeader.Visible = False
        Me.grd_Sheet1.Rows.Default.Height = 40.0!
        Me.grd_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.grd_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.grd_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.grd_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.SheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblSelectRow
        '
        Me.lblSelectRow.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSelectRow.BackColor = System.Drawing.Color.Transparent
        Me.lblSelectRow.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblSelectRow.ForeColor = System.Drawing.Color.White
        Me.lblSelectRow.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSelectRow.Location = New System.Drawing.Point(782, 361)
        Me.lblSelectRow.Name = "lblSelectRow"
        Me.lblSelectRow.Size = New System.Drawing.Size(177, 19)
        Me.lblSelectRow.TabIndex = 145
        Me.lblSelectRow.Text = "<< Select Row to Edit"
        Me.lblSelectRow.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboEnd
        '
        Me.cboEnd.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboEnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEnd.FormattingEnabled = True
        Me.cboEnd.Location = New System.Drawing.Point(838, 446)
        Me.cboEnd.Name = "cboEnd"
        Me.cboEnd.Size = New System.Drawing.Size(121, 21)
        Me.cboEnd.TabIndex = 147
        Me.cboEnd.Visible = False
        '
        'cboProgram
        '
        Me.cboProgram.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cboProgram.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProgram.FormattingEnabled = True
        Me.cboProgram.Location = New System.Drawing.Point(838, 473)
        Me.cboProgram.MaxDropDownItems = 30
        Me.cboProgram.Name = "cboProgram"
        Me.cboProgram.Size = New System.Drawing.Size(52, 21)
        Me.cboProgram.TabIndex = 146
        Me.cboProgram.Visible = False
        '
        'btnMonday
        '
        Me.btnMonday.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMonday.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnMonday.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMonday.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMonday.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMonday.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnMonday.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMonday.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnMonday.Location = New System.Drawing.Point(40, 125)
        Me.btnMonday.Name = "btnMonday"
        Me.btnMonday.Size = New System.Drawing.Size(170, 49)
        Me.btnMonday.TabIndex = 152
        Me.btnMonday.Text = "Monday"
        '
        'btnTuesday
        '
        Me.btnTuesday.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnTuesday.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnTuesday.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTuesday.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnTuesday.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnTuesday.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnTuesday.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnTuesday.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnTuesday.Location = New System.Drawing.Point(40, 184)
        Me.btnTuesday.Name = "btnTuesday"
        Me.btnTuesday.Size = New System.Drawing.Size(170, 49)
        Me.btnTuesday.TabIndex = 153
        Me.btnTuesday.Text = "Tuesday"
        '
        'btnWednesday
        '
        Me.btnWednesday.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnWednesday.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnWednesday.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWednesday.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnWednesday.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnWednesday.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnWednesday.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnWednesday.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnWednesday.Location = New System.Drawing.Point(40, 243)
        Me.btnWednesday.Name = "btnWednesday"
        Me.btnWednesday.Size = New System.Drawing.Size(170, 49)
        Me.btnWednesday.TabIndex = 154
        Me.btnWednesday.Text = "Wednesday"
        '
        'btnThursday
        '
        Me.btnThursday.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnThursday.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnThursday.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnThursday.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnThursday.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnThursday.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnThursday.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnThursday.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnThursday.Location = New System.Drawing.Point(40, 302)
        Me.btnThursday.Name = "btnThursday"
        Me.btnThursday.Size = New System.Drawing.Size(170, 49)
        Me.btnThursday.TabIndex = 155
        Me.btnThursday.Text = "Thursday"
        '
        'btnFriday
        '
        Me.btnFriday.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnFriday.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnFriday.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFriday.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnFriday.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnFriday.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnFriday.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnFriday.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnFriday.Location = New System.Drawing.Point(40, 361)
        Me.btnFriday.Name = "btnFriday"
        Me.btnFriday.Size = New System.Drawing.Size(170, 49)
        Me.btnFriday.TabIndex = 156
        Me.btnFriday.Text = "Friday"
        '
        'btnSaturday
        '
        Me.btnSaturday.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSaturday.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnSaturday.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaturday.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSaturday.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSaturday.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnSaturday.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSaturday.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnSaturday.Location = New System.Drawing.Point(40, 420)
        Me.btnSaturday.Name = "btnSaturday"
        Me.btnSaturday.Size = New System.Drawing.Size(170, 49)
        Me.btnSaturday.TabIndex = 157
        Me.btnSaturday.Text = "Saturday"
        '
        'btnSunday
        '
        Me.btnSunday.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSunday.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnSunday.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSunday.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSunday.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSunday.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnSunday.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSunday.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnSunday.Location = New System.Drawing.Point(40, 479)
        Me.btnSunday.Name = "btnSunday"
        Me.btnSunday.Size = New System.Drawing.Size(170, 49)
        Me.btnSunday.TabIndex = 158
        Me.btnSunday.Text = "Sunday"
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHelp.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnHelp.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnHelp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnHelp.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnHelp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnHelp.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnHelp.Location = New System.Drawing.Point(40, 538)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(170, 49)
        Me.btnHelp.TabIndex = 159
        Me.btnHelp.Text = "Help"
        '
        'btnMinus1
        '
        Me.btnMinus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus1.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnMinus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnMinus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnMinus1.Location = New System.Drawing.Point(324, 605)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(91, 49)
        Me.btnMinus1.TabIndex = 160
        Me.btnMinus1.Text = "-1"
        '
        'btnPlus1
        '
        Me.btnPlus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus1.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnPlus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnPlus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnPlus1.Location = New System.Drawing.Point(586, 605)
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.Size = New System.Drawing.Size(91, 49)
        Me.btnPlus1.TabIndex = 161
        Me.btnPlus1.Text = "+1"
        '
        'btnSend
        '
        Me.btnSend.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSend.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnSend.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSend.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSend.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSend.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnSend.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSend.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnSend.Location = New System.Drawing.Point(536, 678)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(141, 49)
        Me.btnSend.TabIndex = 162
        Me.btnSend.Text = "SEND"
        '
        'btnRead
        '
        Me.btnRead.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRead.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnRead.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRead.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnRead.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRead.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnRead.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnRead.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnRead.Location = New System.Drawing.Point(324, 678)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(141, 49)
        Me.btnRead.TabIndex = 163
        Me.btnRead.Text = "READ"
        '
        'btnOpen
        '
        Me.btnOpen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOpen.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnOpen.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnOpen.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnOpen.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnOpen.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnOpen.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnOpen.Location = New System.Drawing.Point(40, 597)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(170, 49)
        Me.btnOpen.TabIndex = 164
        Me.btnOpen.Text = "Open"
        '
        'btnSave
        '
        Me.btnSave.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSave.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSave.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSave.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnSave.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSave.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnSave.Location = New System.Drawing.Point(40, 656)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(170, 49)
        Me.btnSave.TabIndex = 165
        Me.btnSave.Text = "Save"
        '
        'lblConnectionStatus
        '
        Me.lblConnectionStatus.AutoSize = True
        Me.lblConnectionStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblConnectionStatus.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectionStatus.ForeColor = System.Drawing.Color.White
        Me.lblConnectionStatus.Location = New System.Drawing.Point(3, 44)
        Me.lblConnectionStatus.Name = "lblConnectionStatus"
        Me.lblConnectionStatus.Size = New System.Drawing.Size(0, 30)
        Me.lblConnectionStatus.TabIndex = 166
        '
        'btnSendAllDays
        '
        Me.btnSendAllDays.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSendAllDays.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnSendAllDays.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSendAllDays.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSendAllDays.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSendAllDays.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnSendAllDays.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSendAllDays.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnSendAllDays.Location = New System.Drawing.Point(711, 678)
        Me.btnSendAllDays.Name = "btnSendAllDays"
        Me.btnSendAllDays.Size = New System.Drawing.Size(282, 49)
        Me.btnSendAllDays.TabIndex = 167
        Me.btnSendAllDays.Text = "SEND TO ALL DAYS"
        '
        'p7DayPlanner
        '
        Me.Appearance.BackColor = System.Drawing.Color.Black
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.btnSendAllDays)
        Me.Controls.Add(Me.lblConnectionStatus)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.btnPlus1)
        Me.Controls.Add(Me.btnMinus1)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnSunday)
        Me.Controls.Add(Me.btnSaturday)
        Me.Controls.Add(Me.btnFriday)
        Me.Controls.Add(Me.btnThursday)
        Me.Controls.Add(Me.btnWednesday)
        Me.Controls.Add(Me.btnTuesday)
        Me.Controls.Add(Me.btnMonday)
        Me.Controls.Add(Me.pnHelp)
        Me.Controls.Add(Me.cboEnd)
        Me.Controls.Add(Me.cboProgram)
        Me.Controls.Add(Me.lblSelectRow)
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "p7DayPlanner"
        Me.Size = New System.Drawing.Size(1024, 768)
        Me.pnHelp.ResumeLayout(False)
        Me.pnHelp.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Header As PelviVia.Header
    Friend WithEvents pnHelp As System.Windows.Forms.Panel
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblSelectedInfo As System.Windows.Forms.Label
    Friend WithEvents lblEndLaneNumber As System.Windows.Forms.Label
    Friend WithEvents lblProgramNumber As System.Windows.Forms.Label
    Friend WithEvents lblPattern As System.Windows.Forms.Label
    Friend WithEvents lblPatternName As System.Windows.Forms.Label
    Friend WithEvents lblEdit As System.Windows.Forms.Label
    Friend WithEvents lblTimeText As System.Windows.Forms.Label
    Friend WithEvents lblProgram As System.Windows.Forms.Label
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents lblEndLane As System.Windows.Forms.Label
    Friend WithEvents grd As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grd_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblSelectRow As System.Windows.Forms.Label
    Friend WithEvents cboEnd As System.Windows.Forms.ComboBox
    Friend WithEvents cboProgram As System.Windows.Forms.ComboBox
    Friend WithEvents btnCloseHelp As System.Windows.Forms.Label
    Friend WithEvents btnMonday As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnTuesday As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnWednesday As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnThursday As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnFriday As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSaturday As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSunday As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnHelp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSend As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRead As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnOpen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblConnectionStatus As System.Windows.Forms.Label
    Friend WithEvents btnSendAllDays As DevExpress.XtraEditors.LabelControl

End Class
