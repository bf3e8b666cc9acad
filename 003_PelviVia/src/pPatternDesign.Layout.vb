' Layout of the pattern design page: InitializeComponent and Dispose for the controls that
' pPatternDesign.designer.vb, pPatternDesign1.Designer.vb, pPatternDesign.vb and pPatternDesign.2.vb declare.
Partial Public Class pPatternDesign
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base class releases its own resources even if disposing
        ' the component container throws.
        Try
            ' components owns the tooltip, the popup container and both context menus, which
            ' InitializeComponent creates with Me.components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Header = New PelviVia.Header()
        Me.lblMachine = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblPatternName = New System.Windows.Forms.Label()
        Me.lblForwardHeading = New System.Windows.Forms.Label()
        Me.lblReverseHeading = New System.Windows.Forms.Label()
        Me.lblFStart = New System.Windows.Forms.Label()
        Me.lblFStop = New System.Windows.Forms.Label()
        Me.lblFLoads = New System.Windows.Forms.Label()
        Me.lblFSpeed = New System.Windows.Forms.Label()
        Me.lblFEnd = New System.Windows.Forms.Label()
        Me.lblFMicsPerLoad = New System.Windows.Forms.Label()
        Me.lblFBufferSpeed = New System.Windows.Forms.Label()
        Me.lblFTank = New System.Windows.Forms.Label()
        Me.lblRStart = New System.Windows.Forms.Label()
        Me.lblRStop = New System.Windows.Forms.Label()
        Me.lblRLoads = New System.Windows.Forms.Label()
        Me.lblRSpeed = New System.Windows.Forms.Label()
        Me.lblREnd = New System.Windows.Forms.Label()
        Me.lblRMicsPerLoad = New System.Windows.Forms.Label()
        Me.lblRBufferSpeed = New System.Windows.Forms.Label()
        Me.lblRTank = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblOVF = New System.Windows.Forms.Label()
        Me.lblOVR = New System.Windows.Forms.Label()
        Me.lblOVT = New System.Windows.Forms.Label()
        Me.lblBCF = New System.Windows.Forms.Label()
        Me.lblBCR = New System.Windows.Forms.Label()
        Me.lblBCT = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblTankALabel = New System.Windows.Forms.Label()
        Me.lblTankAVol = New System.Windows.Forms.Label()
        Me.lblTankBLabel = New System.Windows.Forms.Label()
        Me.lblTankBVol = New System.Windows.Forms.Label()
        Me.lblTrack = New System.Windows.Forms.Label()
        Me.lblArrow = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.lbl10 = New System.Windows.Forms.Label()
        Me.lbl15 = New System.Windows.Forms.Label()
        Me.lbl20 = New System.Windows.Forms.Label()
        Me.lbl25 = New System.Windows.Forms.Label()
        Me.lbl30 = New System.Windows.Forms.Label()
        Me.lbl35 = New System.Windows.Forms.Label()
        Me.lbl40 = New System.Windows.Forms.Label()
        Me.lbl45 = New System.Windows.Forms.Label()
        Me.lbl50 = New System.Windows.Forms.Label()
        Me.lbl55 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblReadWrite = New System.Windows.Forms.Label()
        Me.lblReadClose = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblPatternNumber = New System.Windows.Forms.Label()
        Me.btnFile = New DevExpress.XtraEditors.LabelControl()
        Me.btnRead = New DevExpress.XtraEditors.LabelControl()
        Me.btnSend = New DevExpress.XtraEditors.LabelControl()
        Me.btnReports = New DevExpress.XtraEditors.LabelControl()
        Me.btnEmailPattern = New DevExpress.XtraEditors.LabelControl()
        Me.btnDesignHelp = New DevExpress.XtraEditors.LabelControl()
        Me.lblOpen = New DevExpress.XtraEditors.LabelControl()
        Me.cmdFAdd = New DevExpress.XtraEditors.LabelControl()
        Me.cmdFCancel = New DevExpress.XtraEditors.LabelControl()
        Me.cmdRAdd = New DevExpress.XtraEditors.LabelControl()
        Me.cmdRCancel = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnReadPattern = New DevExpress.XtraEditors.LabelControl()
        Me.btnCancelReadSend = New DevExpress.XtraEditors.LabelControl()
        Me.drpFStart = New System.Windows.Forms.ComboBox()
        Me.drpFStop = New System.Windows.Forms.ComboBox()
        Me.drpFLoads = New System.Windows.Forms.ComboBox()
        Me.drpFSpeed = New System.Windows.Forms.ComboBox()
        Me.drpFEnd = New System.Windows.Forms.ComboBox()
        Me.drpFMicsPerLoad = New System.Windows.Forms.ComboBox()
        Me.drpRStart = New System.Windows.Forms.ComboBox()
        Me.drpRStop = New System.Windows.Forms.ComboBox()
        Me.drpRLoads = New System.Windows.Forms.ComboBox()
        Me.drpRSpeed = New System.Windows.Forms.ComboBox()
        Me.drpREnd = New System.Windows.Forms.ComboBox()
        Me.drpRMicsPerLoad = New System.Windows.Forms.ComboBox()
        Me.btnFBufferSpeed = New System.Windows.Forms.Button()
        Me.btnFTank = New System.Windows.Forms.Button()
        Me.btnRBufferSpeed = New System.Windows.Forms.Button()
        Me.btnRTank = New System.Windows.Forms.Button()
        Me.BtnLeft90 = New System.Windows.Forms.Button()
        Me.BtnLeft45 = New System.Windows.Forms.Button()
        Me.BtnFront0 = New System.Windows.Forms.Button()
        Me.BtnFront45 = New System.Windows.Forms.Button()
        Me.BtnOverhead = New System.Windows.Forms.Button()
        Me.BtnRight45 = New System.Windows.Forms.Button()
        Me.BtnRight90 = New System.Windows.Forms.Button()
        Me.fpForward = New FarPoint.Win.Spread.FpSpread()
        Me.fpForward_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.FpReverse = New FarPoint.Win.Spread.FpSpread()
        Me.FpReverse_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grdSettings = New FarPoint.Win.Spread.FpSpread()
        Me.grdSettings_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grdTrackZone = New FarPoint.Win.Spread.FpSpread()
        Me.grdTrackZone_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grdArrowZone = New FarPoint.Win.Spread.FpSpread()
        Me.grdArrowZone_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.FpLane = New FarPoint.Win.Spread.FpSpread()
        Me.FpLane_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.C1Tab = New C1.Win.C1Command.C1DockingTab()
        Me.tbSettings = New C1.Win.C1Command.C1DockingTabPage()
        Me.tbRatios = New C1.Win.C1Command.C1DockingTabPage()
        Me.tbOverhead = New C1.Win.C1Command.C1DockingTabPage()
        Me.tbComposite = New C1.Win.C1Command.C1DockingTabPage()
        Me.tb3D = New C1.Win.C1Command.C1DockingTabPage()
        Me.tbNotes = New C1.Win.C1Command.C1DockingTabPage()
        Me.Chart = New C1.Win.C1Chart.C1Chart()
        Me.Lane3D = New C1.Win.C1Chart3D.C1Chart3D()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.PopReadSendPattern = New Syncfusion.Windows.Forms.PopupControlContainer(Me.components)
        Me.mnuGridForward = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuGridReverse = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EditRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowsToTheEndToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTankForAllForwardLoadsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditRowToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InsertRowToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowsToTheEndToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditTankForAllReverseLoadsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.fpForward, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpForward_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpReverse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpReverse_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdSettings_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTrackZone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTrackZone_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdArrowZone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdArrowZone_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpLane, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpLane_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Tab.SuspendLayout()
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lane3D, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopReadSendPattern.SuspendLayout()
        Me.mnuGridForward.SuspendLayout()
        Me.mnuGridReverse.SuspendLayout()
        Me.SuspendLayout()
        '
        'Header
        '
        Me.Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header.GoToPage = "OIL PATTERNS"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HeaderForeColor = System.Drawing.Color.White
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.Size = New System.Drawing.Size(1024, 41)
        Me.Header.TabIndex = 0
        Me.Header.Title = "PATTERN DESIGN"
        '
        'lblMachine
        '
        Me.lblMachine.BackColor = System.Drawing.Color.Transparent
        Me.lblMachine.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblMachine.ForeColor = System.Drawing.Color.White
        Me.lblMachine.Location = New System.Drawing.Point(40, 45)
        Me.lblMachine.Name = "lblMachine"
        Me.lblMachine.Size = New System.Drawing.Size(300, 28)
        Me.lblMachine.Text = "NO MACHINE SELECTED"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(350, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 28)
        Me.Label8.Text = "PATTERN:"
        '
        'lblPatternName
        '
        Me.lblPatternName.BackColor = System.Drawing.Color.Transparent
        Me.lblPatternName.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblPatternName.ForeColor = System.Drawing.Color.White
        Me.lblPatternName.Location = New System.Drawing.Point(450, 45)
        Me.lblPatternName.Name = "lblPatternName"
        Me.lblPatternName.Size = New System.Drawing.Size(400, 28)
        Me.lblPatternName.Text = "New Pattern"
        '
        'lblOpen
        '
        Me.lblOpen.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblOpen.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblOpen.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblOpen.Appearance.Options.UseBackColor = True
        Me.lblOpen.Appearance.Options.UseFont = True
        Me.lblOpen.Appearance.Options.UseForeColor = True
        Me.lblOpen.Appearance.Options.UseTextOptions = True
        Me.lblOpen.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblOpen.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOpen.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblOpen.Location = New System.Drawing.Point(863, 45)
        Me.lblOpen.Name = "lblOpen"
        Me.lblOpen.Size = New System.Drawing.Size(120, 28)
        Me.lblOpen.Text = "OPEN LIST"
        '
        'btnFile
        '
        Me.btnFile.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnFile.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnFile.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnFile.Appearance.Options.UseBackColor = True
        Me.btnFile.Appearance.Options.UseFont = True
        Me.btnFile.Appearance.Options.UseForeColor = True
        Me.btnFile.Appearance.Options.UseTextOptions = True
        Me.btnFile.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnFile.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnFile.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnFile.Location = New System.Drawing.Point(40, 77)
        Me.btnFile.Name = "btnFile"
        Me.btnFile.Size = New System.Drawing.Size(150, 32)
        Me.btnFile.Text = "FILE"
        '
        'btnRead
        '
        Me.btnRead.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRead.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnRead.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnRead.Appearance.Options.UseBackColor = True
        Me.btnRead.Appearance.Options.UseFont = True
        Me.btnRead.Appearance.Options.UseForeColor = True
        Me.btnRead.Appearance.Options.UseTextOptions = True
        Me.btnRead.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRead.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnRead.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnRead.Location = New System.Drawing.Point(199, 77)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(150, 32)
        Me.btnRead.Text = "READ"
        '
        'btnSend
        '
        Me.btnSend.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSend.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnSend.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSend.Appearance.Options.UseBackColor = True
        Me.btnSend.Appearance.Options.UseFont = True
        Me.btnSend.Appearance.Options.UseForeColor = True
        Me.btnSend.Appearance.Options.UseTextOptions = True
        Me.btnSend.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSend.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSend.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnSend.Location = New System.Drawing.Point(358, 77)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(150, 32)
        Me.btnSend.Text = "SEND"
        '
        'btnReports
        '
        Me.btnReports.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnReports.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnReports.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnReports.Appearance.Options.UseBackColor = True
        Me.btnReports.Appearance.Options.UseFont = True
        Me.btnReports.Appearance.Options.UseForeColor = True
        Me.btnReports.Appearance.Options.UseTextOptions = True
        Me.btnReports.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnReports.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnReports.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnReports.Location = New System.Drawing.Point(517, 77)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.Size = New System.Drawing.Size(150, 32)
        Me.btnReports.Text = "REPORT"
        '
        'btnEmailPattern
        '
        Me.btnEmailPattern.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnEmailPattern.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnEmailPattern.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnEmailPattern.Appearance.Options.UseBackColor = True
        Me.btnEmailPattern.Appearance.Options.UseFont = True
        Me.btnEmailPattern.Appearance.Options.UseForeColor = True
        Me.btnEmailPattern.Appearance.Options.UseTextOptions = True
        Me.btnEmailPattern.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnEmailPattern.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnEmailPattern.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnEmailPattern.Location = New System.Drawing.Point(676, 77)
        Me.btnEmailPattern.Name = "btnEmailPattern"
        Me.btnEmailPattern.Size = New System.Drawing.Size(150, 32)
        Me.btnEmailPattern.Text = "EMAIL"
        '
        'btnDesignHelp
        '
        Me.btnDesignHelp.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnDesignHelp.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.btnDesignHelp.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnDesignHelp.Appearance.Options.UseBackColor = True
        Me.btnDesignHelp.Appearance.Options.UseFont = True
        Me.btnDesignHelp.Appearance.Options.UseForeColor = True
        Me.btnDesignHelp.Appearance.Options.UseTextOptions = True
        Me.btnDesignHelp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnDesignHelp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnDesignHelp.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnDesignHelp.Location = New System.Drawing.Point(835, 77)
        Me.btnDesignHelp.Name = "btnDesignHelp"
        Me.btnDesignHelp.Size = New System.Drawing.Size(150, 32)
        Me.btnDesignHelp.Text = "HELP"
        '
        'lblForwardHeading
        '
        Me.lblForwardHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblForwardHeading.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblForwardHeading.ForeColor = System.Drawing.Color.White
        Me.lblForwardHeading.Location = New System.Drawing.Point(40, 113)
        Me.lblForwardHeading.Name = "lblForwardHeading"
        Me.lblForwardHeading.Size = New System.Drawing.Size(462, 22)
        Me.lblForwardHeading.Text = "FORWARD LOADS"
        Me.lblForwardHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFStart
        '
        Me.lblFStart.BackColor = System.Drawing.Color.Transparent
        Me.lblFStart.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFStart.ForeColor = System.Drawing.Color.White
        Me.lblFStart.Location = New System.Drawing.Point(40, 137)
        Me.lblFStart.Name = "lblFStart"
        Me.lblFStart.Size = New System.Drawing.Size(56, 18)
        Me.lblFStart.Text = "START"
        '
        'lblFStop
        '
        Me.lblFStop.BackColor = System.Drawing.Color.Transparent
        Me.lblFStop.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFStop.ForeColor = System.Drawing.Color.White
        Me.lblFStop.Location = New System.Drawing.Point(98, 137)
        Me.lblFStop.Name = "lblFStop"
        Me.lblFStop.Size = New System.Drawing.Size(56, 18)
        Me.lblFStop.Text = "STOP"
        '
        'lblFLoads
        '
        Me.lblFLoads.BackColor = System.Drawing.Color.Transparent
        Me.lblFLoads.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFLoads.ForeColor = System.Drawing.Color.White
        Me.lblFLoads.Location = New System.Drawing.Point(156, 137)
        Me.lblFLoads.Name = "lblFLoads"
        Me.lblFLoads.Size = New System.Drawing.Size(56, 18)
        Me.lblFLoads.Text = "LOADS"
        '
        'lblFSpeed
        '
        Me.lblFSpeed.BackColor = System.Drawing.Color.Transparent
        Me.lblFSpeed.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFSpeed.ForeColor = System.Drawing.Color.White
        Me.lblFSpeed.Location = New System.Drawing.Point(214, 137)
        Me.lblFSpeed.Name = "lblFSpeed"
        Me.lblFSpeed.Size = New System.Drawing.Size(56, 18)
        Me.lblFSpeed.Text = "SPEED"
        '
        'lblFEnd
        '
        Me.lblFEnd.BackColor = System.Drawing.Color.Transparent
        Me.lblFEnd.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFEnd.ForeColor = System.Drawing.Color.White
        Me.lblFEnd.Location = New System.Drawing.Point(272, 137)
        Me.lblFEnd.Name = "lblFEnd"
        Me.lblFEnd.Size = New System.Drawing.Size(56, 18)
        Me.lblFEnd.Text = "END"
        '
        'lblFMicsPerLoad
        '
        Me.lblFMicsPerLoad.BackColor = System.Drawing.Color.Transparent
        Me.lblFMicsPerLoad.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFMicsPerLoad.ForeColor = System.Drawing.Color.White
        Me.lblFMicsPerLoad.Location = New System.Drawing.Point(330, 137)
        Me.lblFMicsPerLoad.Name = "lblFMicsPerLoad"
        Me.lblFMicsPerLoad.Size = New System.Drawing.Size(56, 18)
        Me.lblFMicsPerLoad.Text = "MICS"
        Me.lblFMicsPerLoad.Visible = False
        '
        'lblFBufferSpeed
        '
        Me.lblFBufferSpeed.BackColor = System.Drawing.Color.Transparent
        Me.lblFBufferSpeed.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFBufferSpeed.ForeColor = System.Drawing.Color.White
        Me.lblFBufferSpeed.Location = New System.Drawing.Point(388, 137)
        Me.lblFBufferSpeed.Name = "lblFBufferSpeed"
        Me.lblFBufferSpeed.Size = New System.Drawing.Size(56, 18)
        Me.lblFBufferSpeed.Text = "BUFFER"
        '
        'lblFTank
        '
        Me.lblFTank.BackColor = System.Drawing.Color.Transparent
        Me.lblFTank.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFTank.ForeColor = System.Drawing.Color.White
        Me.lblFTank.Location = New System.Drawing.Point(446, 137)
        Me.lblFTank.Name = "lblFTank"
        Me.lblFTank.Size = New System.Drawing.Size(56, 18)
        Me.lblFTank.Text = "TANK"
        '
        'drpFStart
        '
        Me.drpFStart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpFStart.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.drpFStart.Items.AddRange(New Object() {"2L", "3L", "4L", "5L", "6L", "7L", "8L", "9L", "10L", "11L", "12L", "13L", "14L", "15L", "16L", "17L", "18L", "19L", "20", "19R", "18R", "17R", "16R", "15R", "14R", "13R", "12R", "11R", "10R", "9R", "8R", "7R", "6R", "5R", "4R", "3R", "2R"})
        Me.drpFStart.Location = New System.Drawing.Point(40, 155)
        Me.drpFStart.Name = "drpFStart"
        Me.drpFStart.Size = New System.Drawing.Size(54, 25)
        '
        'drpFStop
        '
        Me.drpFStop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpFStop.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.drpFStop.Items.AddRange(New Object() {"2R", "3R", "4R", "5R", "6R", "7R", "8R", "9R", "10R", "11R", "12R", "13R", "14R", "15R", "16R", "17R", "18R", "19R", "20", "19L", "18L", "17L", "16L", "15L", "14L", "13L", "12L", "11L", "10L", "9L", "8L", "7L", "6L", "5L", "4L", "3L", "2L"})
        Me.drpFStop.Location = New System.Drawing.Point(98, 155)
        Me.drpFStop.Name = "drpFStop"
        Me.drpFStop.Size = New System.Drawing.Size(54, 25)
        '
        'drpFLoads
        '
        Me.drpFLoads.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.drpFLoads.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.drpFLoads.Location = New System.Drawing.Point(156, 155)
        Me.drpFLoads.Name = "drpFLoads"
        Me.drpFLoads.Size = New System.Drawing.Size(54, 25)
        '
        'drpFSpeed
        '
        Me.drpFSpeed.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.drpFSpeed.Items.AddRange(New Object() {"10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.drpFSpeed.Location = New System.Drawing.Point(214, 155)
        Me.drpFSpeed.Name = "drpFSpeed"
        Me.drpFSpeed.Size = New System.Drawing.Size(54, 25)
        '
        'drpFEnd
        '
        Me.drpFEnd.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.drpFEnd.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60"})
        Me.drpFEnd.Location = New System.Drawing.Point(272, 155)
        Me.drpFEnd.Name = "drpFEnd"
        Me.drpFEnd.Size = New System.Drawing.Size(54, 25)
        '
        'drpFMicsPerLoad
        '
        Me.drpFMicsPerLoad.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.drpFMicsPerLoad.Location = New System.Drawing.Point(330, 155)
        Me.drpFMicsPerLoad.Name = "drpFMicsPerLoad"
        Me.drpFMicsPerLoad.Size = New System.Drawing.Size(54, 25)
        Me.drpFMicsPerLoad.Visible = False
        '
        'btnFBufferSpeed
        '
        Me.btnFBufferSpeed.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnFBufferSpeed.Location = New System.Drawing.Point(388, 154)
        Me.btnFBufferSpeed.Name = "btnFBufferSpeed"
        Me.btnFBufferSpeed.Size = New System.Drawing.Size(54, 26)
        Me.btnFBufferSpeed.Text = "3"
        Me.btnFBufferSpeed.UseVisualStyleBackColor = True
        '
        'btnFTank
        '
        Me.btnFTank.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnFTank.Location = New System.Drawing.Point(446, 154)
        Me.btnFTank.Name = "btnFTank"
        Me.btnFTank.Size = New System.Drawing.Size(56, 26)
        Me.btnFTank.Text = "A"
        Me.btnFTank.UseVisualStyleBackColor = True
        Me.btnFTank.Tag = "0"
        '
        'cmdFAdd
        '
        Me.cmdFAdd.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdFAdd.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdFAdd.Appearance.ForeColor = System.Drawing.Color.White
        Me.cmdFAdd.Appearance.Options.UseBackColor = True
        Me.cmdFAdd.Appearance.Options.UseFont = True
        Me.cmdFAdd.Appearance.Options.UseForeColor = True
        Me.cmdFAdd.Appearance.Options.UseTextOptions = True
        Me.cmdFAdd.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmdFAdd.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.cmdFAdd.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.cmdFAdd.Location = New System.Drawing.Point(40, 184)
        Me.cmdFAdd.Name = "cmdFAdd"
        Me.cmdFAdd.Size = New System.Drawing.Size(110, 22)
        Me.cmdFAdd.Text = "ADD"
        '
        'cmdFCancel
        '
        Me.cmdFCancel.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdFCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdFCancel.Appearance.ForeColor = System.Drawing.Color.White
        Me.cmdFCancel.Appearance.Options.UseBackColor = True
        Me.cmdFCancel.Appearance.Options.UseFont = True
        Me.cmdFCancel.Appearance.Options.UseForeColor = True
        Me.cmdFCancel.Appearance.Options.UseTextOptions = True
        Me.cmdFCancel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmdFCancel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.cmdFCancel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.cmdFCancel.Location = New System.Drawing.Point(156, 184)
        Me.cmdFCancel.Name = "cmdFCancel"
        Me.cmdFCancel.Size = New System.Drawing.Size(110, 22)
        Me.cmdFCancel.Text = "CANCEL"
        Me.cmdFCancel.Enabled = False
        '
        'lblReverseHeading
        '
        Me.lblReverseHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblReverseHeading.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblReverseHeading.ForeColor = System.Drawing.Color.White
        Me.lblReverseHeading.Location = New System.Drawing.Point(511, 113)
        Me.lblReverseHeading.Name = "lblReverseHeading"
        Me.lblReverseHeading.Size = New System.Drawing.Size(462, 22)
        Me.lblReverseHeading.Text = "REVERSE LOADS"
        Me.lblReverseHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRStart
        '
        Me.lblRStart.BackColor = System.Drawing.Color.Transparent
        Me.lblRStart.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRStart.ForeColor = System.Drawing.Color.White
        Me.lblRStart.Location = New System.Drawing.Point(511, 137)
        Me.lblRStart.Name = "lblRStart"
        Me.lblRStart.Size = New System.Drawing.Size(56, 18)
        Me.lblRStart.Text = "START"
        '
        'lblRStop
        '
        Me.lblRStop.BackColor = System.Drawing.Color.Transparent
        Me.lblRStop.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRStop.ForeColor = System.Drawing.Color.White
        Me.lblRStop.Location = New System.Drawing.Point(569, 137)
        Me.lblRStop.Name = "lblRStop"
        Me.lblRStop.Size = New System.Drawing.Size(56, 18)
        Me.lblRStop.Text = "STOP"
        '
        'lblRLoads
        '
        Me.lblRLoads.BackColor = System.Drawing.Color.Transparent
        Me.lblRLoads.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRLoads.ForeColor = System.Drawing.Color.White
        Me.lblRLoads.Location = New System.Drawing.Point(627, 137)
        Me.lblRLoads.Name = "lblRLoads"
        Me.lblRLoads.Size = New System.Drawing.Size(56, 18)
        Me.lblRLoads.Text = "LOADS"
        '
        'lblRSpeed
        '
        Me.lblRSpeed.BackColor = System.Drawing.Color.Transparent
        Me.lblRSpeed.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRSpeed.ForeColor = System.Drawing.Color.White
        Me.lblRSpeed.Location = New System.Drawing.Point(685, 137)
        Me.lblRSpeed.Name = "lblRSpeed"
        Me.lblRSpeed.Size = New System.Drawing.Size(56, 18)
        Me.lblRSpeed.Text = "SPEED"
        '
        'lblREnd
        '
        Me.lblREnd.BackColor = System.Drawing.Color.Transparent
        Me.lblREnd.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblREnd.ForeColor = System.Drawing.Color.White
        Me.lblREnd.Location = New System.Drawing.Point(743, 137)
        Me.lblREnd.Name = "lblREnd"
        Me.lblREnd.Size = New System.Drawing.Size(56, 18)
        Me.lblREnd.Text = "END"
        '
        'lblRMicsPerLoad
        '
        Me.lblRMicsPerLoad.BackColor = System.Drawing.Color.Transparent
        Me.lblRMicsPerLoad.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRMicsPerLoad.ForeColor = System.Drawing.Color.White
        Me.lblRMicsPerLoad.Location = New System.Drawing.Point(801, 137)
        Me.lblRMicsPerLoad.Name = "lblRMicsPerLoad"
        Me.lblRMicsPerLoad.Size = New System.Drawing.Size(56, 18)
        Me.lblRMicsPerLoad.Text = "MICS"
        Me.lblRMicsPerLoad.Visible = False
        '
        'lblRBufferSpeed
        '
        Me.lblRBufferSpeed.BackColor = System.Drawing.Color.Transparent
        Me.lblRBufferSpeed.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRBufferSpeed.ForeColor = System.Drawing.Color.White
        Me.lblRBufferSpeed.Location = New System.Drawing.Point(859, 137)
        Me.lblRBufferSpeed.Name = "lblRBufferSpeed"
        Me.lblRBufferSpeed.Size = New System.Drawing.Size(56, 18)
        Me.lblRBufferSpeed.Text = "BUFFER"
        '
        'lblRTank
        '
        Me.lblRTank.BackColor = System.Drawing.Color.Transparent
        Me.lblRTank.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblRTank.ForeColor = System.Drawing.Color.White
        Me.lblRTank.Location = New System.Drawing.Point(917, 137)
        Me.lblRTank.Name = "lblRTank"
        Me.lblRTank.Size = New System.Drawing.Size(56, 18)
        Me.lblRTank.Text = "TANK"
        '
        'drpRStart
        '
        Me.drpRStart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpRStart.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.drpRStart.Items.AddRange(New Object() {"2L", "3L", "4L", "5L", "6L", "7L", "8L", "9L", "10L", "11L", "12L", "13L", "14L", "15L", "16L", "17L", "18L", "19L", "20", "19R", "18R", "17R", "16R", "15R", "14R", "13R", "12R", "11R", "10R", "9R", "8R", "7R", "6R", "5R", "4R", "3R", "2R"})
        Me.drpRStart.Location = New System.Drawing.Point(511, 155)
        Me.drpRStart.Name = "drpRStart"
        Me.drpRStart.Size = New System.Drawing.Size(54, 25)
        '
        'drpRStop
        '
        Me.drpRStop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.drpRStop.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.drpRStop.Items.AddRange(New Object() {"2R", "3R", "4R", "5R", "6R", "7R", "8R", "9R", "10R", "11R", "12R", "13R", "14R", "15R", "16R", "17R", "18R", "19R", "20", "19L", "18L", "17L", "16L", "15L", "14L", "13L", "12L", "11L", "10L", "9L", "8L", "7L", "6L", "5L", "4L", "3L", "2L"})
        Me.drpRStop.Location = New System.Drawing.Point(569, 155)
        Me.drpRStop.Name = "drpRStop"
        Me.drpRStop.Size = New System.Drawing.Size(54, 25)
        '
        'drpRLoads
        '
        Me.drpRLoads.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.drpRLoads.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.drpRLoads.Location = New System.Drawing.Point(627, 155)
        Me.drpRLoads.Name = "drpRLoads"
        Me.drpRLoads.Size = New System.Drawing.Size(54, 25)
        '
        'drpRSpeed
        '
        Me.drpRSpeed.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.drpRSpeed.Items.AddRange(New Object() {"10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30"})
        Me.drpRSpeed.Location = New System.Drawing.Point(685, 155)
        Me.drpRSpeed.Name = "drpRSpeed"
        Me.drpRSpeed.Size = New System.Drawing.Size(54, 25)
        '
        'drpREnd
        '
        Me.drpREnd.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.drpREnd.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60"})
        Me.drpREnd.Location = New System.Drawing.Point(743, 155)
        Me.drpREnd.Name = "drpREnd"
        Me.drpREnd.Size = New System.Drawing.Size(54, 25)
        '
        'drpRMicsPerLoad
        '
        Me.drpRMicsPerLoad.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.drpRMicsPerLoad.Location = New System.Drawing.Point(801, 155)
        Me.drpRMicsPerLoad.Name = "drpRMicsPerLoad"
        Me.drpRMicsPerLoad.Size = New System.Drawing.Size(54, 25)
        Me.drpRMicsPerLoad.Visible = False
        '
        'btnRBufferSpeed
        '
        Me.btnRBufferSpeed.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnRBufferSpeed.Location = New System.Drawing.Point(859, 154)
        Me.btnRBufferSpeed.Name = "btnRBufferSpeed"
        Me.btnRBufferSpeed.Size = New System.Drawing.Size(54, 26)
        Me.btnRBufferSpeed.Text = "3"
        Me.btnRBufferSpeed.UseVisualStyleBackColor = True
        '
        'btnRTank
        '
        Me.btnRTank.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnRTank.Location = New System.Drawing.Point(917, 154)
        Me.btnRTank.Name = "btnRTank"
        Me.btnRTank.Size = New System.Drawing.Size(56, 26)
        Me.btnRTank.Text = "A"
        Me.btnRTank.UseVisualStyleBackColor = True
        Me.btnRTank.Tag = "0"
        '
        'cmdRAdd
        '
        Me.cmdRAdd.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdRAdd.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdRAdd.Appearance.ForeColor = System.Drawing.Color.White
        Me.cmdRAdd.Appearance.Options.UseBackColor = True
        Me.cmdRAdd.Appearance.Options.UseFont = True
        Me.cmdRAdd.Appearance.Options.UseForeColor = True
        Me.cmdRAdd.Appearance.Options.UseTextOptions = True
        Me.cmdRAdd.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmdRAdd.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.cmdRAdd.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.cmdRAdd.Location = New System.Drawing.Point(511, 184)
        Me.cmdRAdd.Name = "cmdRAdd"
        Me.cmdRAdd.Size = New System.Drawing.Size(110, 22)
        Me.cmdRAdd.Text = "ADD"
        '
        'cmdRCancel
        '
        Me.cmdRCancel.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cmdRCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdRCancel.Appearance.ForeColor = System.Drawing.Color.White
        Me.cmdRCancel.Appearance.Options.UseBackColor = True
        Me.cmdRCancel.Appearance.Options.UseFont = True
        Me.cmdRCancel.Appearance.Options.UseForeColor = True
        Me.cmdRCancel.Appearance.Options.UseTextOptions = True
        Me.cmdRCancel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.cmdRCancel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.cmdRCancel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.cmdRCancel.Location = New System.Drawing.Point(627, 184)
        Me.cmdRCancel.Name = "cmdRCancel"
        Me.cmdRCancel.Size = New System.Drawing.Size(110, 22)
        Me.cmdRCancel.Text = "CANCEL"
        Me.cmdRCancel.Enabled = False
        '
        'fpForward
        '
        Me.fpForward.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.fpForward.Location = New System.Drawing.Point(40, 210)
        Me.fpForward.Name = "fpForward"
        Me.fpForward.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.fpForward_Sheet1})
        Me.fpForward.Size = New System.Drawing.Size(462, 315)
        Me.fpForward.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'fpForward_Sheet1
        '
        Me.fpForward_Sheet1.Reset()
        Me.fpForward_Sheet1.SheetName = "Sheet1"
        Me.fpForward_Sheet1.ColumnCount = 12
        Me.fpForward_Sheet1.RowCount = 0
        Me.fpForward_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
        Me.fpForward_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.fpForward_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.fpForward.ContextMenuStrip = Me.mnuGridForward
        '
        'FpReverse
        '
        Me.FpReverse.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpReverse.Location = New System.Drawing.Point(511, 210)
        Me.FpReverse.Name = "FpReverse"
        Me.FpReverse.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpReverse_Sheet1})
        Me.FpReverse.Size = New System.Drawing.Size(462, 315)
        Me.FpReverse.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'FpReverse_Sheet1
        '
        Me.FpReverse_Sheet1.Reset()
        Me.FpReverse_Sheet1.SheetName = "Sheet1"
        Me.FpReverse_Sheet1.ColumnCount = 12
        Me.FpReverse_Sheet1.RowCount = 0
        Me.FpReverse_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
        Me.FpReverse_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.FpReverse_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.FpReverse.ContextMenuStrip = Me.mnuGridReverse
        '
        'grdSettings
        '
        Me.grdSettings.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdSettings.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.grdSettings.Location = New System.Drawing.Point(0, 0)
        Me.grdSettings.Name = "grdSettings"
        Me.grdSettings.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdSettings_Sheet1})
        Me.grdSettings.Size = New System.Drawing.Size(560, 216)
        Me.grdSettings.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'grdSettings_Sheet1
        '
        Me.grdSettings_Sheet1.Reset()
        Me.grdSettings_Sheet1.SheetName = "Sheet1"
        Me.grdSettings_Sheet1.ColumnCount = 4
        Me.grdSettings_Sheet1.RowCount = 13
        Me.grdSettings_Sheet1.ColumnHeader.Visible = False
        Me.grdSettings_Sheet1.Columns.Get(0).Width = 330.0!
        Me.grdSettings_Sheet1.Columns.Get(1).Width = 110.0!
        Me.grdSettings_Sheet1.Columns.Get(2).Width = 60.0!
        Me.grdSettings_Sheet1.Columns.Get(3).Width = 110.0!
        Me.grdSettings_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.grdSettings_Sheet1.RowHeader.Visible = False
        Me.grdSettings_Sheet1.Rows.Default.Height = 22.0!
        Me.grdSettings_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.grdSettings_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        '
        'grdTrackZone
        '
        Me.grdTrackZone.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdTrackZone.Location = New System.Drawing.Point(10, 28)
        Me.grdTrackZone.Name = "grdTrackZone"
        Me.grdTrackZone.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdTrackZone_Sheet1})
        Me.grdTrackZone.Size = New System.Drawing.Size(562, 50)
        Me.grdTrackZone.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'grdTrackZone_Sheet1
        '
        Me.grdTrackZone_Sheet1.Reset()
        Me.grdTrackZone_Sheet1.SheetName = "Sheet1"
        Me.grdTrackZone_Sheet1.ColumnCount = 7
        Me.grdTrackZone_Sheet1.RowCount = 2
        Me.grdTrackZone_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
        Me.grdTrackZone_Sheet1.ColumnHeader.Visible = False
        Me.grdTrackZone_Sheet1.Columns.Get(0).Width = 160.0!
        Me.grdTrackZone_Sheet1.RowHeader.Visible = False
        Me.grdTrackZone_Sheet1.Cells.Get(0, 0).Value = "Boards"
        Me.grdTrackZone_Sheet1.Cells.Get(0, 1).Value = "3L-7L"
        Me.grdTrackZone_Sheet1.Cells.Get(0, 2).Value = "8L-12L"
        Me.grdTrackZone_Sheet1.Cells.Get(0, 3).Value = "13L-17L"
        Me.grdTrackZone_Sheet1.Cells.Get(0, 4).Value = "17R-13R"
        Me.grdTrackZone_Sheet1.Cells.Get(0, 5).Value = "12R-8R"
        Me.grdTrackZone_Sheet1.Cells.Get(0, 6).Value = "7R-3R"
        Me.grdTrackZone_Sheet1.Cells.Get(1, 0).Value = "18L-18R ratio"
        '
        'grdArrowZone
        '
        Me.grdArrowZone.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdArrowZone.Location = New System.Drawing.Point(10, 118)
        Me.grdArrowZone.Name = "grdArrowZone"
        Me.grdArrowZone.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdArrowZone_Sheet1})
        Me.grdArrowZone.Size = New System.Drawing.Size(822, 78)
        Me.grdArrowZone.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'grdArrowZone_Sheet1
        '
        Me.grdArrowZone_Sheet1.Reset()
        Me.grdArrowZone_Sheet1.SheetName = "Sheet1"
        Me.grdArrowZone_Sheet1.ColumnCount = 9
        Me.grdArrowZone_Sheet1.RowCount = 2
        Me.grdArrowZone_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
        Me.grdArrowZone_Sheet1.Columns.Get(0).Width = 100.0!
        Me.grdArrowZone_Sheet1.Columns.Get(1).Width = 90.0!
        Me.grdArrowZone_Sheet1.Columns.Get(2).Width = 90.0!
        Me.grdArrowZone_Sheet1.Columns.Get(3).Width = 90.0!
        Me.grdArrowZone_Sheet1.Columns.Get(4).Width = 90.0!
        Me.grdArrowZone_Sheet1.Columns.Get(5).Width = 90.0!
        Me.grdArrowZone_Sheet1.Columns.Get(6).Width = 90.0!
        Me.grdArrowZone_Sheet1.Columns.Get(7).Width = 90.0!
        Me.grdArrowZone_Sheet1.Columns.Get(8).Width = 90.0!
        Me.grdArrowZone_Sheet1.Columns.Get(0).Label = "BOARDS"
        Me.grdArrowZone_Sheet1.Columns.Get(1).Label = "2L-5L"
        Me.grdArrowZone_Sheet1.Columns.Get(2).Label = "6L-10L"
        Me.grdArrowZone_Sheet1.Columns.Get(3).Label = "11L-15L"
        Me.grdArrowZone_Sheet1.Columns.Get(4).Label = "16L-20"
        Me.grdArrowZone_Sheet1.Columns.Get(5).Label = "20-16R"
        Me.grdArrowZone_Sheet1.Columns.Get(6).Label = "15R-11R"
        Me.grdArrowZone_Sheet1.Columns.Get(7).Label = "10R-6R"
        Me.grdArrowZone_Sheet1.Columns.Get(8).Label = "5R-2R"
        Me.grdArrowZone_Sheet1.RowHeader.Visible = False
        Me.grdArrowZone_Sheet1.Cells.Get(0, 0).Value = "Average"
        Me.grdArrowZone_Sheet1.Cells.Get(1, 0).Value = "Ratio"
        '
        'FpLane
        '
        Me.FpLane.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FpLane.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpLane.Location = New System.Drawing.Point(20, 2)
        Me.FpLane.Name = "FpLane"
        Me.FpLane.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.FpLane_Sheet1})
        Me.FpLane.Size = New System.Drawing.Size(900, 195)
        Me.FpLane.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'FpLane_Sheet1
        '
        Me.FpLane_Sheet1.Reset()
        Me.FpLane_Sheet1.SheetName = "Sheet1"
        Me.FpLane_Sheet1.ColumnCount = 60
        Me.FpLane_Sheet1.RowCount = 39
        Me.FpLane_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.[ReadOnly]
        Me.FpLane_Sheet1.ColumnHeader.Visible = False
        Me.FpLane_Sheet1.Columns.Default.Width = 15.0!
        Me.FpLane_Sheet1.RowHeader.Visible = False
        Me.FpLane_Sheet1.Rows.Default.Height = 5.0!
        '
        'C1Tab
        '
        Me.C1Tab.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.C1Tab.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.C1Tab.Controls.Add(Me.tbSettings)
        Me.C1Tab.Controls.Add(Me.tbRatios)
        Me.C1Tab.Controls.Add(Me.tbOverhead)
        Me.C1Tab.Controls.Add(Me.tbComposite)
        Me.C1Tab.Controls.Add(Me.tb3D)
        Me.C1Tab.Controls.Add(Me.tbNotes)
        Me.C1Tab.ForeColor = System.Drawing.Color.White
        Me.C1Tab.Location = New System.Drawing.Point(40, 529)
        Me.C1Tab.Name = "C1Tab"
        Me.C1Tab.ShowTabs = True
        Me.C1Tab.Size = New System.Drawing.Size(943, 239)
        Me.C1Tab.TabIndex = 40
        Me.C1Tab.TabsSpacing = 2
        Me.C1Tab.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        '
        'tbSettings
        '
        Me.tbSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tbSettings.Controls.Add(Me.grdSettings)
        Me.tbSettings.Controls.Add(Me.LabelControl1)
        Me.tbSettings.Controls.Add(Me.Label44)
        Me.tbSettings.Controls.Add(Me.Label45)
        Me.tbSettings.Controls.Add(Me.Label1)
        Me.tbSettings.Controls.Add(Me.Label39)
        Me.tbSettings.Controls.Add(Me.lblOVF)
        Me.tbSettings.Controls.Add(Me.lblOVR)
        Me.tbSettings.Controls.Add(Me.lblOVT)
        Me.tbSettings.Controls.Add(Me.Label40)
        Me.tbSettings.Controls.Add(Me.lblBCF)
        Me.tbSettings.Controls.Add(Me.lblBCR)
        Me.tbSettings.Controls.Add(Me.lblBCT)
        Me.tbSettings.Controls.Add(Me.Label34)
        Me.tbSettings.Controls.Add(Me.Label37)
        Me.tbSettings.Controls.Add(Me.lblTankALabel)
        Me.tbSettings.Controls.Add(Me.lblTankAVol)
        Me.tbSettings.Controls.Add(Me.lblTankBLabel)
        Me.tbSettings.Controls.Add(Me.lblTankBVol)
        Me.tbSettings.Name = "tbSettings"
        Me.tbSettings.TabIndex = 0
        Me.tbSettings.Text = "SETTINGS"
        '
        'tbRatios
        '
        Me.tbRatios.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tbRatios.Controls.Add(Me.lblTrack)
        Me.tbRatios.Controls.Add(Me.grdTrackZone)
        Me.tbRatios.Controls.Add(Me.lblArrow)
        Me.tbRatios.Controls.Add(Me.grdArrowZone)
        Me.tbRatios.Name = "tbRatios"
        Me.tbRatios.TabIndex = 1
        Me.tbRatios.Text = "RATIOS"
        '
        'tbOverhead
        '
        Me.tbOverhead.BackColor = System.Drawing.Color.Gray
        Me.tbOverhead.Controls.Add(Me.FpLane)
        Me.tbOverhead.Controls.Add(Me.Label2)
        Me.tbOverhead.Controls.Add(Me.Label3)
        Me.tbOverhead.Controls.Add(Me.Label4)
        Me.tbOverhead.Controls.Add(Me.lbl5)
        Me.tbOverhead.Controls.Add(Me.lbl10)
        Me.tbOverhead.Controls.Add(Me.lbl15)
        Me.tbOverhead.Controls.Add(Me.lbl20)
        Me.tbOverhead.Controls.Add(Me.lbl25)
        Me.tbOverhead.Controls.Add(Me.lbl30)
        Me.tbOverhead.Controls.Add(Me.lbl35)
        Me.tbOverhead.Controls.Add(Me.lbl40)
        Me.tbOverhead.Controls.Add(Me.lbl45)
        Me.tbOverhead.Controls.Add(Me.lbl50)
        Me.tbOverhead.Controls.Add(Me.lbl55)
        Me.tbOverhead.Name = "tbOverhead"
        Me.tbOverhead.TabIndex = 2
        Me.tbOverhead.Text = "OVERHEAD"
        '
        'tbComposite
        '
        Me.tbComposite.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tbComposite.Controls.Add(Me.Chart)
        Me.tbComposite.Name = "tbComposite"
        Me.tbComposite.TabIndex = 3
        Me.tbComposite.Text = "COMPOSITE"
        '
        'tb3D
        '
        Me.tb3D.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tb3D.Controls.Add(Me.Lane3D)
        Me.tb3D.Controls.Add(Me.Panel3)
        Me.tb3D.Name = "tb3D"
        Me.tb3D.TabIndex = 4
        Me.tb3D.Text = "3D"
        '
        'tbNotes
        '
        Me.tbNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tbNotes.Controls.Add(Me.txtNotes)
        Me.tbNotes.Controls.Add(Me.Label7)
        Me.tbNotes.Name = "tbNotes"
        Me.tbNotes.TabIndex = 5
        Me.tbNotes.Text = "NOTES"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.LabelControl1.Location = New System.Drawing.Point(580, 4)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(350, 26)
        Me.LabelControl1.Text = "PATTERN TOTALS"
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(700, 36)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(78, 20)
        Me.Label44.Text = "FORWARD"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(782, 36)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(78, 20)
        Me.Label45.Text = "REVERSE"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(864, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 20)
        Me.Label1.Text = "TOTAL"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label39.ForeColor = System.Drawing.Color.White
        Me.Label39.Location = New System.Drawing.Point(580, 60)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(118, 22)
        Me.Label39.Text = "Oil Volume"
        '
        'lblOVF
        '
        Me.lblOVF.BackColor = System.Drawing.Color.Transparent
        Me.lblOVF.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblOVF.ForeColor = System.Drawing.Color.White
        Me.lblOVF.Location = New System.Drawing.Point(700, 60)
        Me.lblOVF.Name = "lblOVF"
        Me.lblOVF.Size = New System.Drawing.Size(78, 22)
        Me.lblOVF.Text = "00.00"
        Me.lblOVF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOVR
        '
        Me.lblOVR.BackColor = System.Drawing.Color.Transparent
        Me.lblOVR.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblOVR.ForeColor = System.Drawing.Color.White
        Me.lblOVR.Location = New System.Drawing.Point(782, 60)
        Me.lblOVR.Name = "lblOVR"
        Me.lblOVR.Size = New System.Drawing.Size(78, 22)
        Me.lblOVR.Text = "00.00"
        Me.lblOVR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOVT
        '
        Me.lblOVT.BackColor = System.Drawing.Color.Transparent
        Me.lblOVT.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblOVT.ForeColor = System.Drawing.Color.White
        Me.lblOVT.Location = New System.Drawing.Point(864, 60)
        Me.lblOVT.Name = "lblOVT"
        Me.lblOVT.Size = New System.Drawing.Size(78, 22)
        Me.lblOVT.Text = "00.00"
        Me.lblOVT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(580, 88)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(118, 22)
        Me.Label40.Text = "Boards Crossed"
        '
        'lblBCF
        '
        Me.lblBCF.BackColor = System.Drawing.Color.Transparent
        Me.lblBCF.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblBCF.ForeColor = System.Drawing.Color.White
        Me.lblBCF.Location = New System.Drawing.Point(700, 88)
        Me.lblBCF.Name = "lblBCF"
        Me.lblBCF.Size = New System.Drawing.Size(78, 22)
        Me.lblBCF.Text = "0"
        Me.lblBCF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBCR
        '
        Me.lblBCR.BackColor = System.Drawing.Color.Transparent
        Me.lblBCR.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblBCR.ForeColor = System.Drawing.Color.White
        Me.lblBCR.Location = New System.Drawing.Point(782, 88)
        Me.lblBCR.Name = "lblBCR"
        Me.lblBCR.Size = New System.Drawing.Size(78, 22)
        Me.lblBCR.Text = "0"
        Me.lblBCR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBCT
        '
        Me.lblBCT.BackColor = System.Drawing.Color.Transparent
        Me.lblBCT.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblBCT.ForeColor = System.Drawing.Color.White
        Me.lblBCT.Location = New System.Drawing.Point(864, 88)
        Me.lblBCT.Name = "lblBCT"
        Me.lblBCT.Size = New System.Drawing.Size(78, 22)
        Me.lblBCT.Text = "0"
        Me.lblBCT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(580, 116)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(360, 20)
        Me.Label34.Text = "Oil volumes are in mL."
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(580, 136)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(360, 20)
        Me.Label37.Text = "Boards crossed = boards in a load stream x loads."
        '
        'lblTankALabel
        '
        Me.lblTankALabel.BackColor = System.Drawing.Color.Transparent
        Me.lblTankALabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTankALabel.ForeColor = System.Drawing.Color.White
        Me.lblTankALabel.Location = New System.Drawing.Point(580, 166)
        Me.lblTankALabel.Name = "lblTankALabel"
        Me.lblTankALabel.Size = New System.Drawing.Size(80, 22)
        Me.lblTankALabel.Text = "Tank A"
        Me.lblTankALabel.Visible = False
        '
        'lblTankAVol
        '
        Me.lblTankAVol.BackColor = System.Drawing.Color.Transparent
        Me.lblTankAVol.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblTankAVol.ForeColor = System.Drawing.Color.White
        Me.lblTankAVol.Location = New System.Drawing.Point(662, 166)
        Me.lblTankAVol.Name = "lblTankAVol"
        Me.lblTankAVol.Size = New System.Drawing.Size(90, 22)
        Me.lblTankAVol.Text = "0.00"
        Me.lblTankAVol.Visible = False
        '
        'lblTankBLabel
        '
        Me.lblTankBLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblTankBLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTankBLabel.ForeColor = System.Drawing.Color.White
        Me.lblTankBLabel.Location = New System.Drawing.Point(760, 166)
        Me.lblTankBLabel.Name = "lblTankBLabel"
        Me.lblTankBLabel.Size = New System.Drawing.Size(80, 22)
        Me.lblTankBLabel.Text = "Tank B"
        Me.lblTankBLabel.Visible = False
        '
        'lblTankBVol
        '
        Me.lblTankBVol.BackColor = System.Drawing.Color.Transparent
        Me.lblTankBVol.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblTankBVol.ForeColor = System.Drawing.Color.White
        Me.lblTankBVol.Location = New System.Drawing.Point(842, 166)
        Me.lblTankBVol.Name = "lblTankBVol"
        Me.lblTankBVol.Size = New System.Drawing.Size(90, 22)
        Me.lblTankBVol.Text = "0.00"
        Me.lblTankBVol.Visible = False
        '
        'lblTrack
        '
        Me.lblTrack.BackColor = System.Drawing.Color.Transparent
        Me.lblTrack.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTrack.ForeColor = System.Drawing.Color.White
        Me.lblTrack.Location = New System.Drawing.Point(10, 4)
        Me.lblTrack.Name = "lblTrack"
        Me.lblTrack.Size = New System.Drawing.Size(700, 20)
        Me.lblTrack.Text = "TRACK ZONE RATIOS: oil on boards 18L-18R against each zone"
        '
        'lblArrow
        '
        Me.lblArrow.BackColor = System.Drawing.Color.Transparent
        Me.lblArrow.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblArrow.ForeColor = System.Drawing.Color.White
        Me.lblArrow.Location = New System.Drawing.Point(10, 94)
        Me.lblArrow.Name = "lblArrow"
        Me.lblArrow.Size = New System.Drawing.Size(700, 20)
        Me.lblArrow.Text = "ARROW ZONE AVERAGES AND RATIOS"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 199)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 16)
        Me.Label2.Text = "FT"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(2, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 16)
        Me.Label3.Text = "L"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(2, 181)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 16)
        Me.Label4.Text = "R"
        '
        'lbl5
        '
        Me.lbl5.BackColor = System.Drawing.Color.Transparent
        Me.lbl5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl5.ForeColor = System.Drawing.Color.White
        Me.lbl5.Location = New System.Drawing.Point(90, 199)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(26, 16)
        Me.lbl5.Text = "5"
        Me.lbl5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl10
        '
        Me.lbl10.BackColor = System.Drawing.Color.Transparent
        Me.lbl10.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl10.ForeColor = System.Drawing.Color.White
        Me.lbl10.Location = New System.Drawing.Point(165, 199)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(26, 16)
        Me.lbl10.Text = "10"
        Me.lbl10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl15
        '
        Me.lbl15.BackColor = System.Drawing.Color.Transparent
        Me.lbl15.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl15.ForeColor = System.Drawing.Color.White
        Me.lbl15.Location = New System.Drawing.Point(240, 199)
        Me.lbl15.Name = "lbl15"
        Me.lbl15.Size = New System.Drawing.Size(26, 16)
        Me.lbl15.Text = "15"
        Me.lbl15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl20
        '
        Me.lbl20.BackColor = System.Drawing.Color.Transparent
        Me.lbl20.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl20.ForeColor = System.Drawing.Color.White
        Me.lbl20.Location = New System.Drawing.Point(315, 199)
        Me.lbl20.Name = "lbl20"
        Me.lbl20.Size = New System.Drawing.Size(26, 16)
        Me.lbl20.Text = "20"
        Me.lbl20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl25
        '
        Me.lbl25.BackColor = System.Drawing.Color.Transparent
        Me.lbl25.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl25.ForeColor = System.Drawing.Color.White
        Me.lbl25.Location = New System.Drawing.Point(390, 199)
        Me.lbl25.Name = "lbl25"
        Me.lbl25.Size = New System.Drawing.Size(26, 16)
        Me.lbl25.Text = "25"
        Me.lbl25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl30
        '
        Me.lbl30.BackColor = System.Drawing.Color.Transparent
        Me.lbl30.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl30.ForeColor = System.Drawing.Color.White
        Me.lbl30.Location = New System.Drawing.Point(465, 199)
        Me.lbl30.Name = "lbl30"
        Me.lbl30.Size = New System.Drawing.Size(26, 16)
        Me.lbl30.Text = "30"
        Me.lbl30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl35
        '
        Me.lbl35.BackColor = System.Drawing.Color.Transparent
        Me.lbl35.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl35.ForeColor = System.Drawing.Color.White
        Me.lbl35.Location = New System.Drawing.Point(540, 199)
        Me.lbl35.Name = "lbl35"
        Me.lbl35.Size = New System.Drawing.Size(26, 16)
        Me.lbl35.Text = "35"
        Me.lbl35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl40
        '
        Me.lbl40.BackColor = System.Drawing.Color.Transparent
        Me.lbl40.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl40.ForeColor = System.Drawing.Color.White
        Me.lbl40.Location = New System.Drawing.Point(615, 199)
        Me.lbl40.Name = "lbl40"
        Me.lbl40.Size = New System.Drawing.Size(26, 16)
        Me.lbl40.Text = "40"
        Me.lbl40.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl45
        '
        Me.lbl45.BackColor = System.Drawing.Color.Transparent
        Me.lbl45.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl45.ForeColor = System.Drawing.Color.White
        Me.lbl45.Location = New System.Drawing.Point(690, 199)
        Me.lbl45.Name = "lbl45"
        Me.lbl45.Size = New System.Drawing.Size(26, 16)
        Me.lbl45.Text = "45"
        Me.lbl45.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl50
        '
        Me.lbl50.BackColor = System.Drawing.Color.Transparent
        Me.lbl50.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl50.ForeColor = System.Drawing.Color.White
        Me.lbl50.Location = New System.Drawing.Point(765, 199)
        Me.lbl50.Name = "lbl50"
        Me.lbl50.Size = New System.Drawing.Size(26, 16)
        Me.lbl50.Text = "50"
        Me.lbl50.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl55
        '
        Me.lbl55.BackColor = System.Drawing.Color.Transparent
        Me.lbl55.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lbl55.ForeColor = System.Drawing.Color.White
        Me.lbl55.Location = New System.Drawing.Point(840, 199)
        Me.lbl55.Name = "lbl55"
        Me.lbl55.Size = New System.Drawing.Size(26, 16)
        Me.lbl55.Text = "55"
        Me.lbl55.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Chart
        '
        Me.Chart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Chart.Location = New System.Drawing.Point(0, 0)
        Me.Chart.Name = "Chart"
        Me.Chart.Size = New System.Drawing.Size(943, 217)
        Me.Chart.TabIndex = 0
        '
        'Lane3D
        '
        Me.Lane3D.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lane3D.Location = New System.Drawing.Point(0, 0)
        Me.Lane3D.Name = "Lane3D"
        Me.Lane3D.Size = New System.Drawing.Size(823, 217)
        Me.Lane3D.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.BtnLeft90)
        Me.Panel3.Controls.Add(Me.BtnLeft45)
        Me.Panel3.Controls.Add(Me.BtnFront0)
        Me.Panel3.Controls.Add(Me.BtnFront45)
        Me.Panel3.Controls.Add(Me.BtnOverhead)
        Me.Panel3.Controls.Add(Me.BtnRight45)
        Me.Panel3.Controls.Add(Me.BtnRight90)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(823, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(120, 217)
        Me.Panel3.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(10, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.Text = "VIEW"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnLeft90
        '
        Me.BtnLeft90.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnLeft90.Location = New System.Drawing.Point(10, 24)
        Me.BtnLeft90.Name = "BtnLeft90"
        Me.BtnLeft90.Size = New System.Drawing.Size(100, 25)
        Me.BtnLeft90.Text = "LEFT 90"
        Me.BtnLeft90.UseVisualStyleBackColor = True
        '
        'BtnLeft45
        '
        Me.BtnLeft45.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnLeft45.Location = New System.Drawing.Point(10, 51)
        Me.BtnLeft45.Name = "BtnLeft45"
        Me.BtnLeft45.Size = New System.Drawing.Size(100, 25)
        Me.BtnLeft45.Text = "LEFT 45"
        Me.BtnLeft45.UseVisualStyleBackColor = True
        '
        'BtnFront0
        '
        Me.BtnFront0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnFront0.Location = New System.Drawing.Point(10, 78)
        Me.BtnFront0.Name = "BtnFront0"
        Me.BtnFront0.Size = New System.Drawing.Size(100, 25)
        Me.BtnFront0.Text = "FRONT"
        Me.BtnFront0.UseVisualStyleBackColor = True
        '
        'BtnFront45
        '
        Me.BtnFront45.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnFront45.Location = New System.Drawing.Point(10, 105)
        Me.BtnFront45.Name = "BtnFront45"
        Me.BtnFront45.Size = New System.Drawing.Size(100, 25)
        Me.BtnFront45.Text = "FRONT 45"
        Me.BtnFront45.UseVisualStyleBackColor = True
        '
        'BtnOverhead
        '
        Me.BtnOverhead.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnOverhead.Location = New System.Drawing.Point(10, 132)
        Me.BtnOverhead.Name = "BtnOverhead"
        Me.BtnOverhead.Size = New System.Drawing.Size(100, 25)
        Me.BtnOverhead.Text = "OVERHEAD"
        Me.BtnOverhead.UseVisualStyleBackColor = True
        '
        'BtnRight45
        '
        Me.BtnRight45.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnRight45.Location = New System.Drawing.Point(10, 159)
        Me.BtnRight45.Name = "BtnRight45"
        Me.BtnRight45.Size = New System.Drawing.Size(100, 25)
        Me.BtnRight45.Text = "RIGHT 45"
        Me.BtnRight45.UseVisualStyleBackColor = True
        '
        'BtnRight90
        '
        Me.BtnRight90.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BtnRight90.Location = New System.Drawing.Point(10, 186)
        Me.BtnRight90.Name = "BtnRight90"
        Me.BtnRight90.Size = New System.Drawing.Size(100, 25)
        Me.BtnRight90.Text = "RIGHT 90"
        Me.BtnRight90.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(943, 22)
        Me.Label7.Text = "NOTES (kept with the pattern)"
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        '
        'txtNotes
        '
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtNotes.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.txtNotes.Location = New System.Drawing.Point(0, 22)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(943, 195)
        Me.txtNotes.TabIndex = 1
        '
        'PopReadSendPattern
        '
        Me.PopReadSendPattern.BackColor = System.Drawing.Color.Black
        Me.PopReadSendPattern.Controls.Add(Me.lblReadWrite)
        Me.PopReadSendPattern.Controls.Add(Me.lblReadClose)
        Me.PopReadSendPattern.Controls.Add(Me.Label5)
        Me.PopReadSendPattern.Controls.Add(Me.lblPatternNumber)
        Me.PopReadSendPattern.Controls.Add(Me.btnMinus10)
        Me.PopReadSendPattern.Controls.Add(Me.btnMinus1)
        Me.PopReadSendPattern.Controls.Add(Me.btnPlus1)
        Me.PopReadSendPattern.Controls.Add(Me.btnPlus10)
        Me.PopReadSendPattern.Controls.Add(Me.btnReadPattern)
        Me.PopReadSendPattern.Controls.Add(Me.btnCancelReadSend)
        Me.PopReadSendPattern.Location = New System.Drawing.Point(40, 113)
        Me.PopReadSendPattern.Name = "PopReadSendPattern"
        Me.PopReadSendPattern.Size = New System.Drawing.Size(330, 170)
        Me.PopReadSendPattern.TabIndex = 50
        Me.PopReadSendPattern.Visible = False
        '
        'lblReadWrite
        '
        Me.lblReadWrite.BackColor = System.Drawing.Color.Transparent
        Me.lblReadWrite.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblReadWrite.ForeColor = System.Drawing.Color.White
        Me.lblReadWrite.Location = New System.Drawing.Point(8, 4)
        Me.lblReadWrite.Name = "lblReadWrite"
        Me.lblReadWrite.Size = New System.Drawing.Size(290, 22)
        Me.lblReadWrite.Text = "Read Pattern From Slot"
        '
        'lblReadClose
        '
        Me.lblReadClose.BackColor = System.Drawing.Color.Transparent
        Me.lblReadClose.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblReadClose.ForeColor = System.Drawing.Color.White
        Me.lblReadClose.Location = New System.Drawing.Point(308, 2)
        Me.lblReadClose.Name = "lblReadClose"
        Me.lblReadClose.Size = New System.Drawing.Size(18, 18)
        Me.lblReadClose.Text = "X"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(8, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 30)
        Me.Label5.Text = "SLOT"
        '
        'lblPatternNumber
        '
        Me.lblPatternNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblPatternNumber.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.lblPatternNumber.ForeColor = System.Drawing.Color.White
        Me.lblPatternNumber.Location = New System.Drawing.Point(125, 30)
        Me.lblPatternNumber.Name = "lblPatternNumber"
        Me.lblPatternNumber.Size = New System.Drawing.Size(80, 36)
        Me.lblPatternNumber.Text = "1"
        Me.lblPatternNumber.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMinus10
        '
        Me.btnMinus10.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnMinus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!)
        Me.btnMinus10.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus10.Appearance.Options.UseBackColor = True
        Me.btnMinus10.Appearance.Options.UseFont = True
        Me.btnMinus10.Appearance.Options.UseForeColor = True
        Me.btnMinus10.Appearance.Options.UseTextOptions = True
        Me.btnMinus10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnMinus10.Location = New System.Drawing.Point(8, 72)
        Me.btnMinus10.Name = "btnMinus10"
        Me.btnMinus10.Size = New System.Drawing.Size(74, 45)
        Me.btnMinus10.Text = "-10"
        '
        'btnMinus1
        '
        Me.btnMinus1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnMinus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!)
        Me.btnMinus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus1.Appearance.Options.UseBackColor = True
        Me.btnMinus1.Appearance.Options.UseFont = True
        Me.btnMinus1.Appearance.Options.UseForeColor = True
        Me.btnMinus1.Appearance.Options.UseTextOptions = True
        Me.btnMinus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnMinus1.Location = New System.Drawing.Point(88, 72)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(74, 45)
        Me.btnMinus1.Text = "-1"
        '
        'btnPlus1
        '
        Me.btnPlus1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPlus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!)
        Me.btnPlus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus1.Appearance.Options.UseBackColor = True
        Me.btnPlus1.Appearance.Options.UseFont = True
        Me.btnPlus1.Appearance.Options.UseForeColor = True
        Me.btnPlus1.Appearance.Options.UseTextOptions = True
        Me.btnPlus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnPlus1.Location = New System.Drawing.Point(168, 72)
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.Size = New System.Drawing.Size(74, 45)
        Me.btnPlus1.Text = "+1"
        '
        'btnPlus10
        '
        Me.btnPlus10.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPlus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!)
        Me.btnPlus10.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus10.Appearance.Options.UseBackColor = True
        Me.btnPlus10.Appearance.Options.UseFont = True
        Me.btnPlus10.Appearance.Options.UseForeColor = True
        Me.btnPlus10.Appearance.Options.UseTextOptions = True
        Me.btnPlus10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnPlus10.Location = New System.Drawing.Point(248, 72)
        Me.btnPlus10.Name = "btnPlus10"
        Me.btnPlus10.Size = New System.Drawing.Size(74, 45)
        Me.btnPlus10.Text = "+10"
        '
        'btnReadPattern
        '
        Me.btnReadPattern.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnReadPattern.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnReadPattern.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnReadPattern.Appearance.Options.UseBackColor = True
        Me.btnReadPattern.Appearance.Options.UseFont = True
        Me.btnReadPattern.Appearance.Options.UseForeColor = True
        Me.btnReadPattern.Appearance.Options.UseTextOptions = True
        Me.btnReadPattern.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnReadPattern.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnReadPattern.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnReadPattern.Location = New System.Drawing.Point(8, 126)
        Me.btnReadPattern.Name = "btnReadPattern"
        Me.btnReadPattern.Size = New System.Drawing.Size(150, 34)
        Me.btnReadPattern.Text = "READ"
        '
        'btnCancelReadSend
        '
        Me.btnCancelReadSend.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCancelReadSend.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.btnCancelReadSend.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnCancelReadSend.Appearance.Options.UseBackColor = True
        Me.btnCancelReadSend.Appearance.Options.UseFont = True
        Me.btnCancelReadSend.Appearance.Options.UseForeColor = True
        Me.btnCancelReadSend.Appearance.Options.UseTextOptions = True
        Me.btnCancelReadSend.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnCancelReadSend.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnCancelReadSend.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnCancelReadSend.Location = New System.Drawing.Point(172, 126)
        Me.btnCancelReadSend.Name = "btnCancelReadSend"
        Me.btnCancelReadSend.Size = New System.Drawing.Size(150, 34)
        Me.btnCancelReadSend.Text = "CANCEL"
        '
        'mnuGridForward
        '
        Me.mnuGridForward.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditRowToolStripMenuItem, Me.InsertRowToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.DeleteRowsToTheEndToolStripMenuItem, Me.EditTankForAllForwardLoadsToolStripMenuItem})
        Me.mnuGridForward.Name = "mnuGridForward"
        Me.mnuGridForward.Size = New System.Drawing.Size(260, 114)
        '
        'EditRowToolStripMenuItem
        '
        Me.EditRowToolStripMenuItem.Name = "EditRowToolStripMenuItem"
        Me.EditRowToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.EditRowToolStripMenuItem.Text = "Edit Row"
        '
        'InsertRowToolStripMenuItem
        '
        Me.InsertRowToolStripMenuItem.Name = "InsertRowToolStripMenuItem"
        Me.InsertRowToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.InsertRowToolStripMenuItem.Text = "Insert Row"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete Row"
        '
        'DeleteRowsToTheEndToolStripMenuItem
        '
        Me.DeleteRowsToTheEndToolStripMenuItem.Name = "DeleteRowsToTheEndToolStripMenuItem"
        Me.DeleteRowsToTheEndToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.DeleteRowsToTheEndToolStripMenuItem.Text = "Delete Rows To The End"
        '
        'EditTankForAllForwardLoadsToolStripMenuItem
        '
        Me.EditTankForAllForwardLoadsToolStripMenuItem.Name = "EditTankForAllForwardLoadsToolStripMenuItem"
        Me.EditTankForAllForwardLoadsToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.EditTankForAllForwardLoadsToolStripMenuItem.Text = "Edit Tank For All Forward Loads"
        '
        'mnuGridReverse
        '
        Me.mnuGridReverse.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditRowToolStripMenuItem1, Me.InsertRowToolStripMenuItem1, Me.DeleteRowToolStripMenuItem1, Me.DeleteRowsToTheEndToolStripMenuItem2, Me.EditTankForAllReverseLoadsToolStripMenuItem})
        Me.mnuGridReverse.Name = "mnuGridReverse"
        Me.mnuGridReverse.Size = New System.Drawing.Size(260, 114)
        '
        'EditRowToolStripMenuItem1
        '
        Me.EditRowToolStripMenuItem1.Name = "EditRowToolStripMenuItem1"
        Me.EditRowToolStripMenuItem1.Size = New System.Drawing.Size(259, 22)
        Me.EditRowToolStripMenuItem1.Text = "Edit Row"
        '
        'InsertRowToolStripMenuItem1
        '
        Me.InsertRowToolStripMenuItem1.Name = "InsertRowToolStripMenuItem1"
        Me.InsertRowToolStripMenuItem1.Size = New System.Drawing.Size(259, 22)
        Me.InsertRowToolStripMenuItem1.Text = "Insert Row"
        '
        'DeleteRowToolStripMenuItem1
        '
        Me.DeleteRowToolStripMenuItem1.Name = "DeleteRowToolStripMenuItem1"
        Me.DeleteRowToolStripMenuItem1.Size = New System.Drawing.Size(259, 22)
        Me.DeleteRowToolStripMenuItem1.Text = "Delete Row"
        '
        'DeleteRowsToTheEndToolStripMenuItem2
        '
        Me.DeleteRowsToTheEndToolStripMenuItem2.Name = "DeleteRowsToTheEndToolStripMenuItem2"
        Me.DeleteRowsToTheEndToolStripMenuItem2.Size = New System.Drawing.Size(259, 22)
        Me.DeleteRowsToTheEndToolStripMenuItem2.Text = "Delete Rows To The End"
        '
        'EditTankForAllReverseLoadsToolStripMenuItem
        '
        Me.EditTankForAllReverseLoadsToolStripMenuItem.Name = "EditTankForAllReverseLoadsToolStripMenuItem"
        Me.EditTankForAllReverseLoadsToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.EditTankForAllReverseLoadsToolStripMenuItem.Text = "Edit Tank For All Reverse Loads"
        '
        'pPatternDesign
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.PopReadSendPattern)
        Me.Controls.Add(Me.C1Tab)
        Me.Controls.Add(Me.lblMachine)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblPatternName)
        Me.Controls.Add(Me.lblOpen)
        Me.Controls.Add(Me.btnFile)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.btnReports)
        Me.Controls.Add(Me.btnEmailPattern)
        Me.Controls.Add(Me.btnDesignHelp)
        Me.Controls.Add(Me.lblForwardHeading)
        Me.Controls.Add(Me.lblReverseHeading)
        Me.Controls.Add(Me.lblFStart)
        Me.Controls.Add(Me.lblFStop)
        Me.Controls.Add(Me.lblFLoads)
        Me.Controls.Add(Me.lblFSpeed)
        Me.Controls.Add(Me.lblFEnd)
        Me.Controls.Add(Me.lblFMicsPerLoad)
        Me.Controls.Add(Me.lblFBufferSpeed)
        Me.Controls.Add(Me.lblFTank)
        Me.Controls.Add(Me.drpFStart)
        Me.Controls.Add(Me.drpFStop)
        Me.Controls.Add(Me.drpFLoads)
        Me.Controls.Add(Me.drpFSpeed)
        Me.Controls.Add(Me.drpFEnd)
        Me.Controls.Add(Me.drpFMicsPerLoad)
        Me.Controls.Add(Me.btnFBufferSpeed)
        Me.Controls.Add(Me.btnFTank)
        Me.Controls.Add(Me.cmdFAdd)
        Me.Controls.Add(Me.cmdFCancel)
        Me.Controls.Add(Me.lblRStart)
        Me.Controls.Add(Me.lblRStop)
        Me.Controls.Add(Me.lblRLoads)
        Me.Controls.Add(Me.lblRSpeed)
        Me.Controls.Add(Me.lblREnd)
        Me.Controls.Add(Me.lblRMicsPerLoad)
        Me.Controls.Add(Me.lblRBufferSpeed)
        Me.Controls.Add(Me.lblRTank)
        Me.Controls.Add(Me.drpRStart)
        Me.Controls.Add(Me.drpRStop)
        Me.Controls.Add(Me.drpRLoads)
        Me.Controls.Add(Me.drpRSpeed)
        Me.Controls.Add(Me.drpREnd)
        Me.Controls.Add(Me.drpRMicsPerLoad)
        Me.Controls.Add(Me.btnRBufferSpeed)
        Me.Controls.Add(Me.btnRTank)
        Me.Controls.Add(Me.cmdRAdd)
        Me.Controls.Add(Me.cmdRCancel)
        Me.Controls.Add(Me.fpForward)
        Me.Controls.Add(Me.FpReverse)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "pPatternDesign"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.fpForward, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpForward_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpReverse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpReverse_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdSettings_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTrackZone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTrackZone_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdArrowZone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdArrowZone_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpLane, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpLane_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Tab.ResumeLayout(False)
        CType(Me.Chart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lane3D, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopReadSendPattern.ResumeLayout(False)
        Me.mnuGridForward.ResumeLayout(False)
        Me.mnuGridReverse.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
