Partial Class pStandardSkipping
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pStandardSkipping))
        Me.Header = New PelviVia.Header()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenLeftToRightFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenRightToLeftFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveLeftToRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveRightToLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteLeftToRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteRightToLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRead = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReadLeftToRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReadRightToLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSend = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSendLeftToRight = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSendRightToLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblEndLane = New System.Windows.Forms.Label()
        Me.lblLaneTo2 = New System.Windows.Forms.Label()
        Me.lblStartLane = New System.Windows.Forms.Label()
        Me.lblLaneTo = New System.Windows.Forms.Label()
        Me.lblStep8ValueCent = New System.Windows.Forms.Label()
        Me.lblStep7ValueCent = New System.Windows.Forms.Label()
        Me.lblStep2ValueCent = New System.Windows.Forms.Label()
        Me.lblStep1ValueCent = New System.Windows.Forms.Label()
        Me.lblStep8ValueInches = New System.Windows.Forms.Label()
        Me.lblStep7ValueInches = New System.Windows.Forms.Label()
        Me.lblStep2ValueInches = New System.Windows.Forms.Label()
        Me.lblStep1ValueInches = New System.Windows.Forms.Label()
        Me.lblStep8Value = New System.Windows.Forms.Label()
        Me.lblStep8 = New System.Windows.Forms.Label()
        Me.lblStep7Value = New System.Windows.Forms.Label()
        Me.lblStep7 = New System.Windows.Forms.Label()
        Me.lblStep2Value = New System.Windows.Forms.Label()
        Me.lblStep2 = New System.Windows.Forms.Label()
        Me.lblStep1Value = New System.Windows.Forms.Label()
        Me.lblStep1 = New System.Windows.Forms.Label()
        Me.btnPrevious = New JalveVex.Windows.Forms.Magnetic.ShapeButton()
        Me.btnNext = New JalveVex.Windows.Forms.Magnetic.ShapeButton()
        Me.btnPlus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnLeftToRight = New DevExpress.XtraEditors.LabelControl()
        Me.btnRightToLeft = New DevExpress.XtraEditors.LabelControl()
        Me.btnHelp = New DevExpress.XtraEditors.LabelControl()
        Me.pnHelp = New System.Windows.Forms.Panel()
        Me.btnCloseHelp = New DevExpress.XtraEditors.LabelControl()
        Me.btnHelpNext = New JalveVex.Windows.Forms.Magnetic.Shape3DButton()
        Me.btnHelpBack = New JalveVex.Windows.Forms.Magnetic.Shape3DButton()
        Me.Tab = New C1.Win.C1Command.C1DockingTab()
        Me.Help1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblHelp1 = New System.Windows.Forms.Label()
        Me.Help2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblHelp2 = New System.Windows.Forms.Label()
        Me.Help3 = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblHelp3 = New System.Windows.Forms.Label()
        Me.grdRightToLeft = New FarPoint.Win.Spread.FpSpread()
        Me.grdRightToLeft_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grdLeftToRight = New FarPoint.Win.Spread.FpSpread()
        Me.grdLeftToRight_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblInches = New System.Windows.Forms.Label()
        Me.lblCent = New System.Windows.Forms.Label()
        Me.rdAllStep1 = New System.Windows.Forms.CheckBox()
        Me.rdAllStep2 = New System.Windows.Forms.CheckBox()
        Me.rdAllStep8 = New System.Windows.Forms.CheckBox()
        Me.rdCappings = New System.Windows.Forms.CheckBox()
        Me.rdAllRails = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.pnHelp.SuspendLayout()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.Help1.SuspendLayout()
        Me.Help2.SuspendLayout()
        Me.Help3.SuspendLayout()
        CType(Me.grdRightToLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRightToLeft_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLeftToRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLeftToRight_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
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
        Me.Header.GoToPage = "WALK SETTINGS"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HeaderForeColor = System.Drawing.Color.White
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 41)
        Me.Header.TabIndex = 0
        Me.Header.Title = "STANDARD SKIPPING"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MenuStrip1.BackColor = System.Drawing.Color.DimGray
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuRead, Me.mnuSend, Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(4, 9)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(178, 30)
        Me.MenuStrip1.TabIndex = 37
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.BackColor = System.Drawing.Color.DimGray
        Me.mnuFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.mnuDelete})
        Me.mnuFile.ForeColor = System.Drawing.Color.White
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(46, 26)
        Me.mnuFile.Text = "File"
        '
        'mnuOpen
        '
        Me.mnuOpen.BackColor = System.Drawing.Color.Black
        Me.mnuOpen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenLeftToRightFile, Me.mnuOpenRightToLeftFile})
        Me.mnuOpen.ForeColor = System.Drawing.Color.White
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(124, 26)
        Me.mnuOpen.Text = "Open"
        '
        'mnuOpenLeftToRightFile
        '
        Me.mnuOpenLeftToRightFile.BackColor = System.Drawing.Color.Black
        Me.mnuOpenLeftToRightFile.Enabled = False
        Me.mnuOpenLeftToRightFile.ForeColor = System.Drawing.Color.White
        Me.mnuOpenLeftToRightFile.Name = "mnuOpenLeftToRightFile"
        Me.mnuOpenLeftToRightFile.Size = New System.Drawing.Size(194, 26)
        Me.mnuOpenLeftToRightFile.Text = "Left To Right File"
        '
        'mnuOpenRightToLeftFile
        '
        Me.mnuOpenRightToLeftFile.BackColor = System.Drawing.Color.Black
        Me.mnuOpenRightToLeftFile.Enabled = False
        Me.mnuOpenRightToLeftFile.ForeColor = System.Drawing.Color.White
        Me.mnuOpenRightToLeftFile.Name = "mnuOpenRightToLeftFile"
        Me.mnuOpenRightToLeftFile.Size = New System.Drawing.Size(194, 26)
        Me.mnuOpenRightToLeftFile.Text = "Right To Left File"
        '
        'mnuSave
        '
        Me.mnuSave.BackColor = System.Drawing.Color.Black
        Me.mnuSave.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSaveLeftToRight, Me.mnuSaveRightToLeft})
        Me.mnuSave.ForeColor = System.Drawing.Color.White
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(124, 26)
        Me.mnuSave.Text = "Save"
        '
        'mnuSaveLeftToRight
        '
        Me.mnuSaveLeftToRight.BackColor = System.Drawing.Color.Black
        Me.mnuSaveLeftToRight.Enabled = False
        Me.mnuSaveLeftToRight.ForeColor = System.Drawing.Color.White
        Me.mnuSaveLeftToRight.Name = "mnuSaveLeftToRight"
        Me.mnuSaveLeftToRight.Size = New System.Drawing.Size(166, 26)
        Me.mnuSaveLeftToRight.Text = "Left To Right"
        '
        'mnuSaveRightToLeft
        '
        Me.mnuSaveRightToLeft.BackColor = System.Drawing.Color.Black
        Me.mnuSaveRightToLeft.Enabled = False
        Me.mnuSaveRightToLeft.ForeColor = System.Drawing.Color.White
        Me.mnuSaveRightToLeft.Name = "mnuSaveRightToLeft"
        Me.mnuSaveRightToLeft.Size = New System.Drawing.Size(166, 26)
        Me.mnuSaveRightToLeft.Text = "RightToLeft"
        '
        'mnuDelete
        '
        Me.mnuDelete.BackColor = System.Drawing.Color.Black
        Me.mnuDelete.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDeleteLeftToRight, Me.mnuDeleteRightToLeft})
        Me.mnuDelete.ForeColor = System.Drawing.Color.White
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(124, 26)
        Me.mnuDelete.Text = "Delete"
        '
        'mnuDeleteLeftToRight
        '
        Me.mnuDeleteLeftToRight.BackColor = System.Drawing.Color.Black
        Me.mnuDeleteLeftToRight.Enabled = False
        Me.mnuDeleteLeftToRight.ForeColor = System.Drawing.Color.White
        Me.mnuDeleteLeftToRight.Name = "mnuDeleteLeftToRight"
        Me.mnuDeleteLeftToRight.Size = New System.Drawing.Size(166, 26)
        Me.mnuDeleteLeftToRight.Text = "Left To Right"
        '
        'mnuDeleteRightToLeft
        '
        Me.mnuDeleteRightToLeft.BackColor = System.Drawing.Color.Black
        Me.mnuDeleteRightToLeft.Enabled = False
        Me.mnuDeleteRightToLeft.ForeColor = System.Drawing.Color.White
        Me.mnuDeleteRightToLeft.Name = "mnuDeleteRightToLeft"
        Me.mnuDeleteRightToLeft.Size = New System.Drawing.Size(166, 26)
        Me.mnuDeleteRightToLeft.Text = "Right To Left"
        '
        'mnuRead
        '
        Me.mnuRead.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReadLeftToRight, Me.mnuReadRightToLeft})
        Me.mnuRead.ForeColor = System.Drawing.Color.White
        Me.mnuRead.Name = "mnuRead"
        Me.mnuRead.Size = New System.Drawing.Size(57, 26)
        Me.mnuRead.Text = "Read"
        '
        'mnuReadLeftToRight
        '
        Me.mnuReadLeftToRight.BackColor = System.Drawing.Color.Black
        Me.mnuReadLeftToRight.Enabled = False
        Me.mnuReadLeftToRight.ForeColor = System.Drawing.Color.White
        Me.mnuReadLeftToRight.Name = "mnuReadLeftToRight"
        Me.mnuReadLeftToRight.Size = New System.Drawing.Size(166, 26)
        Me.mnuReadLeftToRight.Text = "Left To Right"
        '
        'mnuReadRightToLeft
        '
        Me.mnuReadRightToLeft.BackColor = System.Drawing.Color.Black
        Me.mnuReadRightToLeft.Enabled = False
        Me.mnuReadRightToLeft.ForeColor = System.Drawing.Color.White
        Me.mnuReadRightToLeft.Name = "mnuReadRightToLeft"
        Me.mnuReadRightToLeft.Size = New System.Drawing.Size(166, 26)
        Me.mnuReadRightToLeft.Text = "Right To Left"
        '
        'mnuSend
        '
        Me.mnuSend.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSendLeftToRight, Me.mnuSendRightToLeft})
        Me.mnuSend.ForeColor = System.Drawing.Color.White
        Me.mnuSend.Name = "mnuSend"
        Me.mnuSend.Size = New System.Drawing.Size(57, 26)
        Me.mnuSend.Text = "Send"
        '
        'mnuSendLeftToRight
        '
        Me.mnuSendLeftToRight.BackColor = System.Drawing.Color.Black
        Me.mnuSendLeftToRight.Enabled = False
        Me.mnuSendLeftToRight.ForeColor = System.Drawing.Color.White
        Me.mnuSendLeftToRight.Name = "mnuSendLeftToRight"
        Me.mnuSendLeftToRight.Size = New System.Drawing.Size(170, 26)
        Me.mnuSendLeftToRight.Text = "Left To Right"
        '
        'mnuSendRightToLeft
        '
        Me.mnuSendRightToLeft.BackColor = System.Drawing.Color.Black
        Me.mnuSendRightToLeft.Enabled = False
        Me.mnuSendRightToLeft.ForeColor = System.Drawing.Color.White
        Me.mnuSendRightToLeft.Name = "mnuSendRightToLeft"
        Me.mnuSendRightToLeft.Size = New System.Drawing.Size(170, 26)
        Me.mnuSendRightToLeft.Text = "Right To  Left"
        '
        'lblEndLane
        '
        Me.lblEndLane.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblEndLane.BackColor = System.Drawing.Color.LightYellow
        Me.lblEndLane.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEndLane.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblEndLane.Location = New System.Drawing.Point(703, 43)
        Me.lblEndLane.Name = "lblEndLane"
        Me.lblEndLane.Size = New System.Drawing.Size(76, 52)
        Me.lblEndLane.TabIndex = 49
        Me.lblEndLane.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLaneTo2
        '
        Me.lblLaneTo2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLaneTo2.BackColor = System.Drawing.Color.Transparent
        Me.lblLaneTo2.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblLaneTo2.ForeColor = System.Drawing.Color.White
        Me.lblLaneTo2.Location = New System.Drawing.Point(605, 43)
        Me.lblLaneTo2.Name = "lblLaneTo2"
        Me.lblLaneTo2.Size = New System.Drawing.Size(113, 52)
        Me.lblLaneTo2.TabIndex = 48
        Me.lblLaneTo2.Text = "To Lane:"
        Me.lblLaneTo2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStartLane
        '
        Me.lblStartLane.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStartLane.BackColor = System.Drawing.Color.LightYellow
        Me.lblStartLane.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStartLane.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStartLane.Location = New System.Drawing.Point(525, 43)
        Me.lblStartLane.Name = "lblStartLane"
        Me.lblStartLane.Size = New System.Drawing.Size(76, 52)
        Me.lblStartLane.TabIndex = 47
        Me.lblStartLane.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLaneTo
        '
        Me.lblLaneTo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLaneTo.BackColor = System.Drawing.Color.Transparent
        Me.lblLaneTo.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblLaneTo.ForeColor = System.Drawing.Color.White
        Me.lblLaneTo.Location = New System.Drawing.Point(446, 43)
        Me.lblLaneTo.Name = "lblLaneTo"
        Me.lblLaneTo.Size = New System.Drawing.Size(75, 52)
        Me.lblLaneTo.TabIndex = 46
        Me.lblLaneTo.Text = "Lane:"
        Me.lblLaneTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep8ValueCent
        '
        Me.lblStep8ValueCent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep8ValueCent.BackColor = System.Drawing.Color.Transparent
        Me.lblStep8ValueCent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep8ValueCent.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep8ValueCent.ForeColor = System.Drawing.Color.White
        Me.lblStep8ValueCent.Location = New System.Drawing.Point(808, 344)
        Me.lblStep8ValueCent.Name = "lblStep8ValueCent"
        Me.lblStep8ValueCent.Size = New System.Drawing.Size(76, 55)
        Me.lblStep8ValueCent.TabIndex = 65
        Me.lblStep8ValueCent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep7ValueCent
        '
        Me.lblStep7ValueCent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep7ValueCent.BackColor = System.Drawing.Color.Transparent
        Me.lblStep7ValueCent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep7ValueCent.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep7ValueCent.ForeColor = System.Drawing.Color.White
        Me.lblStep7ValueCent.Location = New System.Drawing.Point(808, 273)
        Me.lblStep7ValueCent.Name = "lblStep7ValueCent"
        Me.lblStep7ValueCent.Size = New System.Drawing.Size(76, 55)
        Me.lblStep7ValueCent.TabIndex = 64
        Me.lblStep7ValueCent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep2ValueCent
        '
        Me.lblStep2ValueCent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep2ValueCent.BackColor = System.Drawing.Color.Transparent
        Me.lblStep2ValueCent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep2ValueCent.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep2ValueCent.ForeColor = System.Drawing.Color.White
        Me.lblStep2ValueCent.Location = New System.Drawing.Point(808, 200)
        Me.lblStep2ValueCent.Name = "lblStep2ValueCent"
        Me.lblStep2ValueCent.Size = New System.Drawing.Size(76, 55)
        Me.lblStep2ValueCent.TabIndex = 63
        Me.lblStep2ValueCent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep1ValueCent
        '
        Me.lblStep1ValueCent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep1ValueCent.BackColor = System.Drawing.Color.Transparent
        Me.lblStep1ValueCent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep1ValueCent.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep1ValueCent.ForeColor = System.Drawing.Color.White
        Me.lblStep1ValueCent.Location = New System.Drawing.Point(808, 132)
        Me.lblStep1ValueCent.Name = "lblStep1ValueCent"
        Me.lblStep1ValueCent.Size = New System.Drawing.Size(76, 55)
        Me.lblStep1ValueCent.TabIndex = 62
        Me.lblStep1ValueCent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep8ValueInches
        '
        Me.lblStep8ValueInches.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep8ValueInches.BackColor = System.Drawing.Color.Transparent
        Me.lblStep8ValueInches.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep8ValueInches.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep8ValueInches.ForeColor = System.Drawing.Color.White
        Me.lblStep8ValueInches.Location = New System.Drawing.Point(722, 344)
        Me.lblStep8ValueInches.Name = "lblStep8ValueInches"
        Me.lblStep8ValueInches.Size = New System.Drawing.Size(82, 55)
        Me.lblStep8ValueInches.TabIndex = 61
        Me.lblStep8ValueInches.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep7ValueInches
        '
        Me.lblStep7ValueInches.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep7ValueInches.BackColor = System.Drawing.Color.Transparent
        Me.lblStep7ValueInches.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep7ValueInches.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep7ValueInches.ForeColor = System.Drawing.Color.White
        Me.lblStep7ValueInches.Location = New System.Drawing.Point(722, 273)
        Me.lblStep7ValueInches.Name = "lblStep7ValueInches"
        Me.lblStep7ValueInches.Size = New System.Drawing.Size(82, 55)
        Me.lblStep7ValueInches.TabIndex = 60
        Me.lblStep7ValueInches.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep2ValueInches
        '
        Me.lblStep2ValueInches.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep2ValueInches.BackColor = System.Drawing.Color.Transparent
        Me.lblStep2ValueInches.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep2ValueInches.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep2ValueInches.ForeColor = System.Drawing.Color.White
        Me.lblStep2ValueInches.Location = New System.Drawing.Point(722, 200)
        Me.lblStep2ValueInches.Name = "lblStep2ValueInches"
        Me.lblStep2ValueInches.Size = New System.Drawing.Size(82, 55)
        Me.lblStep2ValueInches.TabIndex = 59
        Me.lblStep2ValueInches.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep1ValueInches
        '
        Me.lblStep1ValueInches.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep1ValueInches.BackColor = System.Drawing.Color.Transparent
        Me.lblStep1ValueInches.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep1ValueInches.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep1ValueInches.ForeColor = System.Drawing.Color.White
        Me.lblStep1ValueInches.Location = New System.Drawing.Point(722, 132)
        Me.lblStep1ValueInches.Name = "lblStep1ValueInches"
        Me.lblStep1ValueInches.Size = New System.Drawing.Size(82, 55)
        Me.lblStep1ValueInches.TabIndex = 58
        Me.lblStep1ValueInches.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep8Value
        '
        Me.lblStep8Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep8Value.BackColor = System.Drawing.Color.Transparent
        Me.lblStep8Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep8Value.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep8Value.ForeColor = System.Drawing.Color.White
        Me.lblStep8Value.Location = New System.Drawing.Point(653, 344)
        Me.lblStep8Value.Name = "lblStep8Value"
        Me.lblStep8Value.Size = New System.Drawing.Size(65, 55)
        Me.lblStep8Value.TabIndex = 57
        Me.lblStep8Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep8
        '
        Me.lblStep8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep8.BackColor = System.Drawing.Color.Transparent
        Me.lblStep8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep8.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep8.ForeColor = System.Drawing.Color.White
        Me.lblStep8.Location = New System.Drawing.Point(323, 344)
        Me.lblStep8.Name = "lblStep8"
        Me.lblStep8.Size = New System.Drawing.Size(326, 55)
        Me.lblStep8.TabIndex = 56
        Me.lblStep8.Text = "Step #8 Turn To Face Lane"
        Me.lblStep8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep7Value
        '
        Me.lblStep7Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep7Value.BackColor = System.Drawing.Color.Transparent
        Me.lblStep7Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep7Value.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep7Value.ForeColor = System.Drawing.Color.White
        Me.lblStep7Value.Location = New System.Drawing.Point(653, 273)
        Me.lblStep7Value.Name = "lblStep7Value"
        Me.lblStep7Value.Size = New System.Drawing.Size(65, 55)
        Me.lblStep7Value.TabIndex = 55
        Me.lblStep7Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep7
        '
        Me.lblStep7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep7.BackColor = System.Drawing.Color.Transparent
        Me.lblStep7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep7.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep7.ForeColor = System.Drawing.Color.White
        Me.lblStep7.Location = New System.Drawing.Point(323, 273)
        Me.lblStep7.Name = "lblStep7"
        Me.lblStep7.Size = New System.Drawing.Size(326, 55)
        Me.lblStep7.TabIndex = 54
        Me.lblStep7.Text = "Step #7 Straight Forward"
        Me.lblStep7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep2Value
        '
        Me.lblStep2Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep2Value.BackColor = System.Drawing.Color.Transparent
        Me.lblStep2Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep2Value.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep2Value.ForeColor = System.Drawing.Color.White
        Me.lblStep2Value.Location = New System.Drawing.Point(653, 200)
        Me.lblStep2Value.Name = "lblStep2Value"
        Me.lblStep2Value.Size = New System.Drawing.Size(65, 55)
        Me.lblStep2Value.TabIndex = 53
        Me.lblStep2Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep2
        '
        Me.lblStep2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep2.BackColor = System.Drawing.Color.Transparent
        Me.lblStep2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep2.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep2.ForeColor = System.Drawing.Color.White
        Me.lblStep2.Location = New System.Drawing.Point(323, 200)
        Me.lblStep2.Name = "lblStep2"
        Me.lblStep2.Size = New System.Drawing.Size(326, 55)
        Me.lblStep2.TabIndex = 52
        Me.lblStep2.Text = "Step #2 Turn Away From Lane"
        Me.lblStep2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep1Value
        '
        Me.lblStep1Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep1Value.BackColor = System.Drawing.Color.Transparent
        Me.lblStep1Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep1Value.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep1Value.ForeColor = System.Drawing.Color.White
        Me.lblStep1Value.Location = New System.Drawing.Point(653, 132)
        Me.lblStep1Value.Name = "lblStep1Value"
        Me.lblStep1Value.Size = New System.Drawing.Size(65, 55)
        Me.lblStep1Value.TabIndex = 51
        Me.lblStep1Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep1
        '
        Me.lblStep1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep1.BackColor = System.Drawing.Color.Transparent
        Me.lblStep1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep1.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep1.ForeColor = System.Drawing.Color.White
        Me.lblStep1.Location = New System.Drawing.Point(323, 132)
        Me.lblStep1.Name = "lblStep1"
        Me.lblStep1.Size = New System.Drawing.Size(326, 55)
        Me.lblStep1.TabIndex = 50
        Me.lblStep1.Text = "Step #1 Stop On Approach"
        Me.lblStep1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrevious
        '
        Me.btnPrevious.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPrevious.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevious.Enabled = False
        Me.btnPrevious.FaceColor = System.Drawing.Color.Transparent
        Me.btnPrevious.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevious.ForeColor = System.Drawing.Color.White
        Me.btnPrevious.Location = New System.Drawing.Point(323, 403)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Shape = JalveVex.Windows.Forms.Magnetic.ShapeKinds.Arrow2Left
        Me.btnPrevious.Size = New System.Drawing.Size(76, 64)
        Me.btnPrevious.TabIndex = 67
        Me.btnPrevious.Text = "Previous"
        Me.btnPrevious.Text3D = New JalveVex.Windows.Forms.Magnetic.Text3D(False, False, System.Drawing.Color.DarkGray, System.Drawing.Color.White)
        '
        'btnNext
        '
        Me.btnNext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.Enabled = False
        Me.btnNext.FaceColor = System.Drawing.Color.Transparent
        Me.btnNext.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.ForeColor = System.Drawing.Color.White
        Me.btnNext.Location = New System.Drawing.Point(808, 403)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Shape = JalveVex.Windows.Forms.Magnetic.ShapeKinds.Arrow2Right
        Me.btnNext.Size = New System.Drawing.Size(76, 64)
        Me.btnNext.TabIndex = 66
        Me.btnNext.Text = "Next"
        Me.btnNext.Text3D = New JalveVex.Windows.Forms.Magnetic.Text3D(False, False, System.Drawing.Color.DarkGray, System.Drawing.Color.White)
        '
        'btnPlus10
        '
        Me.btnPlus10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnPlus10.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus10.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus10.Appearance.Options.UseFont = True
        Me.btnPlus10.Appearance.Options.UseForeColor = True
        Me.btnPlus10.Appearance.Options.UseImageAlign = True
        Me.btnPlus10.Appearance.Options.UseTextOptions = True
        Me.btnPlus10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnPlus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus10.Location = New System.Drawing.Point(808, 597)
        Me.btnPlus10.Name = "btnPlus10"
        Me.btnPlus10.Size = New System.Drawing.Size(76, 45)
        Me.btnPlus10.TabIndex = 187
        Me.btnPlus10.Text = "+10"
        '
        'btnPlus1
        '
        Me.btnPlus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnPlus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus1.Appearance.Options.UseFont = True
        Me.btnPlus1.Appearance.Options.UseForeColor = True
        Me.btnPlus1.Appearance.Options.UseImageAlign = True
        Me.btnPlus1.Appearance.Options.UseTextOptions = True
        Me.btnPlus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnPlus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus1.Location = New System.Drawing.Point(722, 597)
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.Size = New System.Drawing.Size(82, 45)
        Me.btnPlus1.TabIndex = 186
        Me.btnPlus1.Text = "+1"
        '
        'btnMinus10
        '
        Me.btnMinus10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnMinus10.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus10.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus10.Appearance.Options.UseFont = True
        Me.btnMinus10.Appearance.Options.UseForeColor = True
        Me.btnMinus10.Appearance.Options.UseImageAlign = True
        Me.btnMinus10.Appearance.Options.UseTextOptions = True
        Me.btnMinus10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnMinus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus10.Location = New System.Drawing.Point(653, 597)
        Me.btnMinus10.Name = "btnMinus10"
        Me.btnMinus10.Size = New System.Drawing.Size(65, 45)
        Me.btnMinus10.TabIndex = 185
        Me.btnMinus10.Text = "-10"
        '
        'btnMinus1
        '
        Me.btnMinus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnMinus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus1.Appearance.Options.UseFont = True
        Me.btnMinus1.Appearance.Options.UseForeColor = True
        Me.btnMinus1.Appearance.Options.UseImageAlign = True
        Me.btnMinus1.Appearance.Options.UseTextOptions = True
        Me.btnMinus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnMinus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus1.Location = New System.Drawing.Point(581, 597)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(68, 45)
        Me.btnMinus1.TabIndex = 184
        Me.btnMinus1.Text = "-1"
        '
        'btnLeftToRight
        '
        Me.btnLeftToRight.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnLeftToRight.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeftToRight.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnLeftToRight.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLeftToRight.Appearance.Options.UseFont = True
        Me.btnLeftToRight.Appearance.Options.UseForeColor = True
        Me.btnLeftToRight.Appearance.Options.UseImageAlign = True
        Me.btnLeftToRight.Appearance.Options.UseTextOptions = True
        Me.btnLeftToRight.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnLeftToRight.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnLeftToRight.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnLeftToRight.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnLeftToRight.Location = New System.Drawing.Point(323, 597)
        Me.btnLeftToRight.Name = "btnLeftToRight"
        Me.btnLeftToRight.Size = New System.Drawing.Size(181, 45)
        Me.btnLeftToRight.TabIndex = 188
        Me.btnLeftToRight.Text = "Left To Right"
        '
        'btnRightToLeft
        '
        Me.btnRightToLeft.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRightToLeft.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRightToLeft.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnRightToLeft.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRightToLeft.Appearance.Options.UseFont = True
        Me.btnRightToLeft.Appearance.Options.UseForeColor = True
        Me.btnRightToLeft.Appearance.Options.UseImageAlign = True
        Me.btnRightToLeft.Appearance.Options.UseTextOptions = True
        Me.btnRightToLeft.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRightToLeft.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnRightToLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnRightToLeft.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnRightToLeft.Location = New System.Drawing.Point(323, 646)
        Me.btnRightToLeft.Name = "btnRightToLeft"
        Me.btnRightToLeft.Size = New System.Drawing.Size(181, 48)
        Me.btnRightToLeft.TabIndex = 189
        Me.btnRightToLeft.Text = "Right To Left"
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHelp.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnHelp.Appearance.ForeColor = System.Drawing.Color.Yellow
        Me.btnHelp.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHelp.Appearance.Options.UseFont = True
        Me.btnHelp.Appearance.Options.UseForeColor = True
        Me.btnHelp.Appearance.Options.UseImageAlign = True
        Me.btnHelp.Appearance.Options.UseTextOptions = True
        Me.btnHelp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnHelp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnHelp.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnHelp.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnHelp.Location = New System.Drawing.Point(581, 646)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(68, 48)
        Me.btnHelp.TabIndex = 190
        Me.btnHelp.Text = "Help"
        '
        'pnHelp
        '
        Me.pnHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnHelp.Controls.Add(Me.btnCloseHelp)
        Me.pnHelp.Controls.Add(Me.btnHelpNext)
        Me.pnHelp.Controls.Add(Me.btnHelpBack)
        Me.pnHelp.Controls.Add(Me.Tab)
        Me.pnHelp.Location = New System.Drawing.Point(323, 43)
        Me.pnHelp.Name = "pnHelp"
        Me.pnHelp.Size = New System.Drawing.Size(0, 467)
        Me.pnHelp.TabIndex = 193
        '
        'btnCloseHelp
        '
        Me.btnCloseHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCloseHelp.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnCloseHelp.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnCloseHelp.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCloseHelp.Appearance.Options.UseFont = True
        Me.btnCloseHelp.Appearance.Options.UseForeColor = True
        Me.btnCloseHelp.Appearance.Options.UseImageAlign = True
        Me.btnCloseHelp.Appearance.Options.UseTextOptions = True
        Me.btnCloseHelp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnCloseHelp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnCloseHelp.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnCloseHelp.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnCloseHelp.Location = New System.Drawing.Point(-64, 418)
        Me.btnCloseHelp.Name = "btnCloseHelp"
        Me.btnCloseHelp.Size = New System.Drawing.Size(119, 45)
        Me.btnCloseHelp.TabIndex = 194
        Me.btnCloseHelp.Text = "Close"
        '
        'btnHelpNext
        '
        Me.btnHelpNext.BackColor = System.Drawing.Color.Transparent
        Me.btnHelpNext.FaceColor = System.Drawing.Color.Transparent
        Me.btnHelpNext.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold)
        Me.btnHelpNext.Location = New System.Drawing.Point(525, 421)
        Me.btnHelpNext.Name = "btnHelpNext"
        Me.btnHelpNext.PressedColor = System.Drawing.Color.Lime
        Me.btnHelpNext.Shape = JalveVex.Windows.Forms.Magnetic.ShapeKinds.Arrow2Right
        Me.btnHelpNext.Size = New System.Drawing.Size(67, 39)
        Me.btnHelpNext.TabIndex = 47
        Me.btnHelpNext.Text3D = New JalveVex.Windows.Forms.Magnetic.Text3D(True, True, System.Drawing.Color.DarkGray, System.Drawing.Color.White)
        '
        'btnHelpBack
        '
        Me.btnHelpBack.BackColor = System.Drawing.Color.Transparent
        Me.btnHelpBack.FaceColor = System.Drawing.Color.Transparent
        Me.btnHelpBack.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold)
        Me.btnHelpBack.Location = New System.Drawing.Point(7, 421)
        Me.btnHelpBack.Name = "btnHelpBack"
        Me.btnHelpBack.PressedColor = System.Drawing.Color.Lime
        Me.btnHelpBack.Shape = JalveVex.Windows.Forms.Magnetic.ShapeKinds.Arrow2Left
        Me.btnHelpBack.Size = New System.Drawing.Size(67, 39)
        Me.btnHelpBack.TabIndex = 46
        Me.btnHelpBack.Text3D = New JalveVex.Windows.Forms.Magnetic.Text3D(True, True, System.Drawing.Color.DarkGray, System.Drawing.Color.White)
        '
        'Tab
        '
        Me.Tab.BackColor = System.Drawing.Color.DimGray
        Me.Tab.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tab.Controls.Add(Me.Help1)
        Me.Tab.Controls.Add(Me.Help2)
        Me.Tab.Controls.Add(Me.Help3)
        Me.Tab.Location = New System.Drawing.Point(3, 3)
        Me.Tab.Name = "Tab"
        Me.Tab.ShowTabs = False
        Me.Tab.Size = New System.Drawing.Size(598, 406)
        Me.Tab.TabIndex = 45
        Me.Tab.TabsSpacing = 5
        Me.Tab.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        '
        'Help1
        '
        Me.Help1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help1.Controls.Add(Me.lblHelp1)
        Me.Help1.Location = New System.Drawing.Point(0, 1)
        Me.Help1.Name = "Help1"
        Me.Help1.Size = New System.Drawing.Size(598, 405)
        Me.Help1.TabIndex = 0
        Me.Help1.Text = "Page4"
        '
        'lblHelp1
        '
        Me.lblHelp1.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblHelp1.ForeColor = System.Drawing.Color.White
        Me.lblHelp1.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp1.Name = "lblHelp1"
        Me.lblHelp1.Size = New System.Drawing.Size(598, 405)
        Me.lblHelp1.TabIndex = 1
        Me.lblHelp1.Text = "Label1"
        '
        'Help2
        '
        Me.Help2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help2.Controls.Add(Me.lblHelp2)
        Me.Help2.Location = New System.Drawing.Point(0, 1)
        Me.Help2.Name = "Help2"
        Me.Help2.Size = New System.Drawing.Size(598, 405)
        Me.Help2.TabIndex = 1
        Me.Help2.Text = "Page4"
        '
        'lblHelp2
        '
        Me.lblHelp2.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblHelp2.ForeColor = System.Drawing.Color.White
        Me.lblHelp2.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp2.Name = "lblHelp2"
        Me.lblHelp2.Size = New System.Drawing.Size(598, 405)
        Me.lblHelp2.TabIndex = 2
        Me.lblHelp2.Text = "Label1"
        '
        'Help3
        '
        Me.Help3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help3.Controls.Add(Me.lblHelp3)
        Me.Help3.Location = New System.Drawing.Point(0, 1)
        Me.Help3.Name = "Help3"
        Me.Help3.Size = New System.Drawing.Size(598, 405)
        Me.Help3.TabIndex = 2
        Me.Help3.Text = "Page4"
        '
        'lblHelp3
        '
        Me.lblHelp3.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp3.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblHelp3.ForeColor = System.Drawing.Color.White
        Me.lblHelp3.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp3.Name = "lblHelp3"
        Me.lblHelp3.Size = New System.Drawing.Size(598, 405)
        Me.lblHelp3.TabIndex = 2
        Me.lblHelp3.Text = "Label1"
        '
        'grdRightToLeft
        '
        Me.grdRightToLeft.AccessibleDescription = ""
        Me.grdRightToLeft.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grdRightToLeft.Enabled = False
        Me.grdRightToLeft.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdRightToLeft.Location = New System.Drawing.Point(4, 43)
        Me.grdRightToLeft.Name = "grdRightToLeft"
        Me.grdRightToLeft.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdRightToLeft_Sheet1})
        Me.grdRightToLeft.Size = New System.Drawing.Size(315, 675)
        Me.grdRightToLeft.TabIndex = 192
        Me.grdRightToLeft.VerticalScrollBarWidth = 30
        Me.grdRightToLeft.Visible = False
        '
        'grdRightToLeft_Sheet1
        '
        Me.grdRightToLeft_Sheet1.Reset()
        Me.grdRightToLeft_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.grdRightToLeft_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grdRightToLeft_Sheet1.ColumnCount = 6
        Me.grdRightToLeft_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Simple1
        Me.grdRightToLeft_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(5).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.grdRightToLeft_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.grdRightToLeft_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.grdRightToLeft_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grdRightToLeft_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.grdRightToLeft_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.SelectionBackColor = System.Drawing.Color.LightYellow
        Me.grdRightToLeft_Sheet1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.grdRightToLeft_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.grdRightToLeft_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grdLeftToRight
        '
        Me.grdLeftToRight.AccessibleDescription = ""
        Me.grdLeftToRight.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grdLeftToRight.Enabled = False
        Me.grdLeftToRight.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdLeftToRight.Location = New System.Drawing.Point(4, 43)
        Me.grdLeftToRight.Name = "grdLeftToRight"
        Me.grdLeftToRight.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdLeftToRight_Sheet1})
        Me.grdLeftToRight.Size = New System.Drawing.Size(315, 675)
        Me.grdLeftToRight.TabIndex = 191
        Me.grdLeftToRight.VerticalScrollBarWidth = 30
        Me.grdLeftToRight.Visible = False
        '
        'grdLeftToRight_Sheet1
        '
        Me.grdLeftToRight_Sheet1.Reset()
        Me.grdLeftToRight_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.grdLeftToRight_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grdLeftToRight_Sheet1.ColumnCount = 6
        Me.grdLeftToRight_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Simple1
        Me.grdLeftToRight_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLeftToRight_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdLeftToRight_Sheet1.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLeftToRight_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdLeftToRight_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLeftToRight_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLeftToRight_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.grdLeftToRight_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLeftToRight_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLeftToRight_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLeftToRight_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grdLeftToRight_Sheet1.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLeftToRight_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grdLeftToRight_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLeftToRight_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLeftToRight_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.grdLeftToRight_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLeftToRight_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLeftToRight_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLeftToRight_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdLeftToRight_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLeftToRight_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdLeftToRight_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLeftToRight_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLeftToRight_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grdLeftToRight_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLeftToRight_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLeftToRight_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLeftToRight_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Black
        Me.grdLeftToRight_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.White
        Me.grdLeftToRight_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Black
        Me.grdLeftToRight_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.White
        Me.grdLeftToRight_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Black
        Me.grdLeftToRight_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.White
        Me.grdLeftToRight_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Black
        Me.grdLeftToRight_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.White
        Me.grdLeftToRight_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Black
        Me.grdLeftToRight_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.White
        Me.grdLeftToRight_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Black
        Me.grdLeftToRight_Sheet1.Columns.Get(5).ForeColor = System.Drawing.Color.White
        Me.grdLeftToRight_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.grdLeftToRight_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.grdLeftToRight_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLeftToRight_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLeftToRight_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.grdLeftToRight_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLeftToRight_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdLeftToRight_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdLeftToRight_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLeftToRight_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLeftToRight_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.grdLeftToRight_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLeftToRight_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLeftToRight_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Black
        Me.grdLeftToRight_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLeftToRight_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLeftToRight_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.grdLeftToRight_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLeftToRight_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLeftToRight_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grdLeftToRight_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.grdLeftToRight_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLeftToRight_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdLeftToRight_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLeftToRight_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdLeftToRight_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLeftToRight_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLeftToRight_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grdLeftToRight_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLeftToRight_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLeftToRight_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLeftToRight_Sheet1.SelectionBackColor = System.Drawing.Color.LightYellow
        Me.grdLeftToRight_Sheet1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLeftToRight_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.grdLeftToRight_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.grdLeftToRight_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.grdLeftToRight_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grdLeftToRight_Sheet1.SheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLeftToRight_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grdLeftToRight_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLeftToRight_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLeftToRight_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.grdLeftToRight_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLeftToRight_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLeftToRight_Sheet1.ShowRowSelector = True
        Me.grdLeftToRight_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblInches
        '
        Me.lblInches.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblInches.BackColor = System.Drawing.Color.Transparent
        Me.lblInches.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblInches.ForeColor = System.Drawing.Color.White
        Me.lblInches.Location = New System.Drawing.Point(722, 99)
        Me.lblInches.Name = "lblInches"
        Me.lblInches.Size = New System.Drawing.Size(82, 29)
        Me.lblInches.TabIndex = 194
        Me.lblInches.Text = "Inches"
        Me.lblInches.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCent
        '
        Me.lblCent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCent.BackColor = System.Drawing.Color.Transparent
        Me.lblCent.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblCent.ForeColor = System.Drawing.Color.White
        Me.lblCent.Location = New System.Drawing.Point(800, 99)
        Me.lblCent.Name = "lblCent"
        Me.lblCent.Size = New System.Drawing.Size(188, 29)
        Me.lblCent.TabIndex = 195
        Me.lblCent.Text = "Centimeters"
        Me.lblCent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rdAllStep1
        '
        Me.rdAllStep1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rdAllStep1.AutoSize = True
        Me.rdAllStep1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdAllStep1.ForeColor = System.Drawing.Color.White
        Me.rdAllStep1.Location = New System.Drawing.Point(888, 147)
        Me.rdAllStep1.Name = "rdAllStep1"
        Me.rdAllStep1.Size = New System.Drawing.Size(100, 25)
        Me.rdAllStep1.TabIndex = 196
        Me.rdAllStep1.Text = "EDIT ALL"
        Me.rdAllStep1.UseVisualStyleBackColor = True
        '
        'rdAllStep2
        '
        Me.rdAllStep2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rdAllStep2.AutoSize = True
        Me.rdAllStep2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdAllStep2.ForeColor = System.Drawing.Color.White
        Me.rdAllStep2.Location = New System.Drawing.Point(888, 218)
        Me.rdAllStep2.Name = "rdAllStep2"
        Me.rdAllStep2.Size = New System.Drawing.Size(100, 25)
        Me.rdAllStep2.TabIndex = 197
        Me.rdAllStep2.Text = "EDIT ALL"
        Me.rdAllStep2.UseVisualStyleBackColor = True
        '
        'rdAllStep8
        '
        Me.rdAllStep8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rdAllStep8.AutoSize = True
        Me.rdAllStep8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdAllStep8.ForeColor = System.Drawing.Color.White
        Me.rdAllStep8.Location = New System.Drawing.Point(888, 362)
        Me.rdAllStep8.Name = "rdAllStep8"
        Me.rdAllStep8.Size = New System.Drawing.Size(100, 25)
        Me.rdAllStep8.TabIndex = 198
        Me.rdAllStep8.Text = "EDIT ALL"
        Me.rdAllStep8.UseVisualStyleBackColor = True
        '
        'rdCappings
        '
        Me.rdCappings.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rdCappings.AutoSize = True
        Me.rdCappings.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdCappings.ForeColor = System.Drawing.Color.White
        Me.rdCappings.Location = New System.Drawing.Point(888, 273)
        Me.rdCappings.Name = "rdCappings"
        Me.rdCappings.Size = New System.Drawing.Size(132, 25)
        Me.rdCappings.TabIndex = 199
        Me.rdCappings.Text = "ALL Cappings"
        Me.rdCappings.UseVisualStyleBackColor = True
        Me.rdCappings.Visible = False
        '
        'rdAllRails
        '
        Me.rdAllRails.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rdAllRails.AutoSize = True
        Me.rdAllRails.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdAllRails.ForeColor = System.Drawing.Color.White
        Me.rdAllRails.Location = New System.Drawing.Point(888, 302)
        Me.rdAllRails.Name = "rdAllRails"
        Me.rdAllRails.Size = New System.Drawing.Size(100, 26)
        Me.rdAllRails.TabIndex = 200
        Me.rdAllRails.Text = "ALL Rails"
        Me.rdAllRails.UseVisualStyleBackColor = True
        Me.rdAllRails.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(323, 479)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(181, 102)
        Me.Label1.TabIndex = 201
        Me.Label1.Text = "Choose Direction First"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.MenuStrip1)
        Me.C1Sizer1.Controls.Add(Me.Label1)
        Me.C1Sizer1.Controls.Add(Me.lblInches)
        Me.C1Sizer1.Controls.Add(Me.rdAllRails)
        Me.C1Sizer1.Controls.Add(Me.lblCent)
        Me.C1Sizer1.Controls.Add(Me.rdCappings)
        Me.C1Sizer1.Controls.Add(Me.lblLaneTo)
        Me.C1Sizer1.Controls.Add(Me.rdAllStep8)
        Me.C1Sizer1.Controls.Add(Me.lblStartLane)
        Me.C1Sizer1.Controls.Add(Me.rdAllStep2)
        Me.C1Sizer1.Controls.Add(Me.lblLaneTo2)
        Me.C1Sizer1.Controls.Add(Me.rdAllStep1)
        Me.C1Sizer1.Controls.Add(Me.lblEndLane)
        Me.C1Sizer1.Controls.Add(Me.pnHelp)
        Me.C1Sizer1.Controls.Add(Me.lblStep1)
        Me.C1Sizer1.Controls.Add(Me.grdRightToLeft)
        Me.C1Sizer1.Controls.Add(Me.lblStep1Value)
        Me.C1Sizer1.Controls.Add(Me.grdLeftToRight)
        Me.C1Sizer1.Controls.Add(Me.lblStep2)
        Me.C1Sizer1.Controls.Add(Me.btnHelp)
        Me.C1Sizer1.Controls.Add(Me.lblStep2Value)
        Me.C1Sizer1.Controls.Add(Me.btnRightToLeft)
        Me.C1Sizer1.Controls.Add(Me.lblStep7)
        Me.C1Sizer1.Controls.Add(Me.btnLeftToRight)
        Me.C1Sizer1.Controls.Add(Me.lblStep7Value)
        Me.C1Sizer1.Controls.Add(Me.btnPlus10)
        Me.C1Sizer1.Controls.Add(Me.lblStep8)
        Me.C1Sizer1.Controls.Add(Me.btnPlus1)
        Me.C1Sizer1.Controls.Add(Me.lblStep8Value)
        Me.C1Sizer1.Controls.Add(Me.btnMinus10)
        Me.C1Sizer1.Controls.Add(Me.lblStep1ValueInches)
        Me.C1Sizer1.Controls.Add(Me.btnMinus1)
        Me.C1Sizer1.Controls.Add(Me.lblStep2ValueInches)
        Me.C1Sizer1.Controls.Add(Me.btnPrevious)
        Me.C1Sizer1.Controls.Add(Me.lblStep7ValueInches)
        Me.C1Sizer1.Controls.Add(Me.btnNext)
        Me.C1Sizer1.Controls.Add(Me.lblStep8ValueInches)
        Me.C1Sizer1.Controls.Add(Me.lblStep8ValueCent)
        Me.C1Sizer1.Controls.Add(Me.lblStep1ValueCent)
        Me.C1Sizer1.Controls.Add(Me.lblStep7ValueCent)
        Me.C1Sizer1.Controls.Add(Me.lblStep2ValueCent)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 202
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(12, 26)
        '
        'pStandardSkipping
        '
        Me.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.C1Sizer1)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "pStandardSkipping"
        Me.Size = New System.Drawing.Size(1024, 768)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnHelp.ResumeLayout(False)
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        Me.Help1.ResumeLayout(False)
        Me.Help2.ResumeLayout(False)
        Me.Help3.ResumeLayout(False)
        CType(Me.grdRightToLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRightToLeft_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLeftToRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLeftToRight_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.C1Sizer1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
