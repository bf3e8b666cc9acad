<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pGlobalLaneToLaneAdjustments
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pGlobalLaneToLaneAdjustments))
        Me.Header = New PelviVia.Header()
        Me.btnRightToLeft = New DevExpress.XtraEditors.LabelControl()
        Me.btnLeftToRight = New DevExpress.XtraEditors.LabelControl()
        Me.btnHelp = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblEndLane = New System.Windows.Forms.Label()
        Me.lblLaneTo2 = New System.Windows.Forms.Label()
        Me.lblStartLane = New System.Windows.Forms.Label()
        Me.lblLaneTo = New System.Windows.Forms.Label()
        Me.lblStep7ValueCent = New System.Windows.Forms.Label()
        Me.lblStep7ValueInches = New System.Windows.Forms.Label()
        Me.lblStep7Value = New System.Windows.Forms.Label()
        Me.lblStep7 = New System.Windows.Forms.Label()
        Me.btnPrevious = New JalveVex.Windows.Forms.Magnetic.ShapeButton()
        Me.btnNext = New JalveVex.Windows.Forms.Magnetic.ShapeButton()
        Me.grdRightToLeft = New FarPoint.Win.Spread.FpSpread()
        Me.grdRightToLeft_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grdLefttoRight = New FarPoint.Win.Spread.FpSpread()
        Me.grdLefttoRight_Sheet1 = New FarPoint.Win.Spread.SheetView()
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
        Me.btnAdjustRail = New DevExpress.XtraEditors.LabelControl()
        Me.btnAdjustCapping = New DevExpress.XtraEditors.LabelControl()
        Me.pnHelp = New System.Windows.Forms.Panel()
        Me.Tab = New C1.Win.C1Command.C1DockingTab()
        Me.Help1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.btnCloseHelp = New DevExpress.XtraEditors.LabelControl()
        Me.lblHelp1 = New System.Windows.Forms.Label()
        Me.Help2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblHelp2 = New System.Windows.Forms.Label()
        Me.Help3 = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblHelp3 = New System.Windows.Forms.Label()
        Me.lblCent = New System.Windows.Forms.Label()
        Me.lblInches = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        CType(Me.grdRightToLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRightToLeft_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLefttoRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLefttoRight_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.pnHelp.SuspendLayout()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.Help1.SuspendLayout()
        Me.Help2.SuspendLayout()
        Me.Help3.SuspendLayout()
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
        Me.Header.Title = "GLOBAL Lane To Lane Adjustments"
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
        Me.btnRightToLeft.Location = New System.Drawing.Point(397, 661)
        Me.btnRightToLeft.Name = "btnRightToLeft"
        Me.btnRightToLeft.Size = New System.Drawing.Size(185, 48)
        Me.btnRightToLeft.TabIndex = 206
        Me.btnRightToLeft.Text = "Right To Left"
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
        Me.btnLeftToRight.Location = New System.Drawing.Point(397, 607)
        Me.btnLeftToRight.Name = "btnLeftToRight"
        Me.btnLeftToRight.Size = New System.Drawing.Size(185, 50)
        Me.btnLeftToRight.TabIndex = 205
        Me.btnLeftToRight.Text = "Left To Right"
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHelp.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnHelp.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnHelp.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHelp.Appearance.Options.UseFont = True
        Me.btnHelp.Appearance.Options.UseForeColor = True
        Me.btnHelp.Appearance.Options.UseImageAlign = True
        Me.btnHelp.Appearance.Options.UseTextOptions = True
        Me.btnHelp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnHelp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnHelp.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnHelp.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnHelp.Location = New System.Drawing.Point(685, 661)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(68, 48)
        Me.btnHelp.TabIndex = 204
        Me.btnHelp.Text = "Help"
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
        Me.btnPlus10.Location = New System.Drawing.Point(920, 607)
        Me.btnPlus10.Name = "btnPlus10"
        Me.btnPlus10.Size = New System.Drawing.Size(75, 50)
        Me.btnPlus10.TabIndex = 203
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
        Me.btnPlus1.Location = New System.Drawing.Point(847, 607)
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.Size = New System.Drawing.Size(69, 50)
        Me.btnPlus1.TabIndex = 202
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
        Me.btnMinus10.Location = New System.Drawing.Point(757, 607)
        Me.btnMinus10.Name = "btnMinus10"
        Me.btnMinus10.Size = New System.Drawing.Size(69, 50)
        Me.btnMinus10.TabIndex = 201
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
        Me.btnMinus1.Location = New System.Drawing.Point(685, 607)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(68, 50)
        Me.btnMinus1.TabIndex = 200
        Me.btnMinus1.Text = "-1"
        '
        'lblEndLane
        '
        Me.lblEndLane.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblEndLane.BackColor = System.Drawing.Color.LightYellow
        Me.lblEndLane.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEndLane.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblEndLane.Location = New System.Drawing.Point(802, 240)
        Me.lblEndLane.Name = "lblEndLane"
        Me.lblEndLane.Size = New System.Drawing.Size(76, 47)
        Me.lblEndLane.TabIndex = 210
        Me.lblEndLane.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLaneTo2
        '
        Me.lblLaneTo2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLaneTo2.BackColor = System.Drawing.Color.Transparent
        Me.lblLaneTo2.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblLaneTo2.ForeColor = System.Drawing.Color.White
        Me.lblLaneTo2.Location = New System.Drawing.Point(704, 240)
        Me.lblLaneTo2.Name = "lblLaneTo2"
        Me.lblLaneTo2.Size = New System.Drawing.Size(94, 47)
        Me.lblLaneTo2.TabIndex = 209
        Me.lblLaneTo2.Text = "To Lane:"
        Me.lblLaneTo2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStartLane
        '
        Me.lblStartLane.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStartLane.BackColor = System.Drawing.Color.LightYellow
        Me.lblStartLane.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStartLane.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStartLane.Location = New System.Drawing.Point(624, 240)
        Me.lblStartLane.Name = "lblStartLane"
        Me.lblStartLane.Size = New System.Drawing.Size(76, 47)
        Me.lblStartLane.TabIndex = 208
        Me.lblStartLane.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLaneTo
        '
        Me.lblLaneTo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLaneTo.BackColor = System.Drawing.Color.Transparent
        Me.lblLaneTo.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblLaneTo.ForeColor = System.Drawing.Color.White
        Me.lblLaneTo.Location = New System.Drawing.Point(401, 240)
        Me.lblLaneTo.Name = "lblLaneTo"
        Me.lblLaneTo.Size = New System.Drawing.Size(219, 47)
        Me.lblLaneTo.TabIndex = 207
        Me.lblLaneTo.Text = "Lane:"
        Me.lblLaneTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep7ValueCent
        '
        Me.lblStep7ValueCent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep7ValueCent.BackColor = System.Drawing.Color.Transparent
        Me.lblStep7ValueCent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep7ValueCent.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep7ValueCent.ForeColor = System.Drawing.Color.White
        Me.lblStep7ValueCent.Location = New System.Drawing.Point(905, 351)
        Me.lblStep7ValueCent.Name = "lblStep7ValueCent"
        Me.lblStep7ValueCent.Size = New System.Drawing.Size(99, 47)
        Me.lblStep7ValueCent.TabIndex = 214
        Me.lblStep7ValueCent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStep7ValueInches
        '
        Me.lblStep7ValueInches.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep7ValueInches.BackColor = System.Drawing.Color.Transparent
        Me.lblStep7ValueInches.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep7ValueInches.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep7ValueInches.ForeColor = System.Drawing.Color.White
        Me.lblStep7ValueInches.Location = New System.Drawing.Point(830, 351)
        Me.lblStep7ValueInches.Name = "lblStep7ValueInches"
        Me.lblStep7ValueInches.Size = New System.Drawing.Size(71, 47)
        Me.lblStep7ValueInches.TabIndex = 213
        Me.lblStep7ValueInches.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStep7Value
        '
        Me.lblStep7Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep7Value.BackColor = System.Drawing.Color.Transparent
        Me.lblStep7Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep7Value.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep7Value.ForeColor = System.Drawing.Color.White
        Me.lblStep7Value.Location = New System.Drawing.Point(757, 351)
        Me.lblStep7Value.Name = "lblStep7Value"
        Me.lblStep7Value.Size = New System.Drawing.Size(69, 47)
        Me.lblStep7Value.TabIndex = 212
        Me.lblStep7Value.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblStep7
        '
        Me.lblStep7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep7.BackColor = System.Drawing.Color.Transparent
        Me.lblStep7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep7.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep7.ForeColor = System.Drawing.Color.White
        Me.lblStep7.Location = New System.Drawing.Point(397, 351)
        Me.lblStep7.Name = "lblStep7"
        Me.lblStep7.Size = New System.Drawing.Size(356, 47)
        Me.lblStep7.TabIndex = 211
        Me.lblStep7.Text = "Step #7 Straight Forward"
        Me.lblStep7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrevious
        '
        Me.btnPrevious.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPrevious.BackColor = System.Drawing.Color.Transparent
        Me.btnPrevious.Enabled = False
        Me.btnPrevious.FaceColor = System.Drawing.Color.Transparent
        Me.btnPrevious.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevious.Location = New System.Drawing.Point(12, 626)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Shape = JalveVex.Windows.Forms.Magnetic.ShapeKinds.ArrowLeft
        Me.btnPrevious.Size = New System.Drawing.Size(79, 54)
        Me.btnPrevious.TabIndex = 216
        Me.btnPrevious.Text = "Previous"
        Me.btnPrevious.Text3D = New JalveVex.Windows.Forms.Magnetic.Text3D(False, False, System.Drawing.Color.DarkGray, System.Drawing.Color.White)
        '
        'btnNext
        '
        Me.btnNext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNext.BackColor = System.Drawing.Color.Transparent
        Me.btnNext.Enabled = False
        Me.btnNext.FaceColor = System.Drawing.Color.Transparent
        Me.btnNext.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.Location = New System.Drawing.Point(316, 626)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Shape = JalveVex.Windows.Forms.Magnetic.ShapeKinds.ArrowRight
        Me.btnNext.Size = New System.Drawing.Size(77, 54)
        Me.btnNext.TabIndex = 215
        Me.btnNext.Text = "Next"
        Me.btnNext.Text3D = New JalveVex.Windows.Forms.Magnetic.Text3D(False, False, System.Drawing.Color.DarkGray, System.Drawing.Color.White)
        '
        'grdRightToLeft
        '
        Me.grdRightToLeft.AccessibleDescription = "grdRightToLeft, Sheet1, Row 0, Column 0, "
        Me.grdRightToLeft.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grdRightToLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.grdRightToLeft.Enabled = False
        Me.grdRightToLeft.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdRightToLeft.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdRightToLeft.Location = New System.Drawing.Point(12, 117)
        Me.grdRightToLeft.Name = "grdRightToLeft"
        Me.grdRightToLeft.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdRightToLeft_Sheet1})
        Me.grdRightToLeft.Size = New System.Drawing.Size(381, 505)
        Me.grdRightToLeft.TabIndex = 218
        Me.grdRightToLeft.VerticalScrollBarWidth = 30
        Me.grdRightToLeft.Visible = False
        '
        'grdRightToLeft_Sheet1
        '
        Me.grdRightToLeft_Sheet1.Reset()
        Me.grdRightToLeft_Sheet1.SheetName = "Sheet1"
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
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdRightToLeft_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.Columns.Get(3).Width = 80.0!
        Me.grdRightToLeft_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.Columns.Get(5).ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.DefaultStyle.Locked = False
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
        Me.grdRightToLeft_Sheet1.GrayAreaBackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.LockBackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.grdRightToLeft_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.grdRightToLeft_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.SelectionBackColor = System.Drawing.Color.LightYellow
        Me.grdRightToLeft_Sheet1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.[Single]
        Me.grdRightToLeft_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.grdRightToLeft_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.Locked = False
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdRightToLeft_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdRightToLeft_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grdLefttoRight
        '
        Me.grdLefttoRight.AccessibleDescription = "grdLefttoRight"
        Me.grdLefttoRight.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grdLefttoRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(117, Byte), Integer))
        Me.grdLefttoRight.Enabled = False
        Me.grdLefttoRight.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdLefttoRight.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grdLefttoRight.Location = New System.Drawing.Point(12, 117)
        Me.grdLefttoRight.Name = "grdLefttoRight"
        Me.grdLefttoRight.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grdLefttoRight_Sheet1})
        Me.grdLefttoRight.Size = New System.Drawing.Size(381, 505)
        Me.grdLefttoRight.TabIndex = 217
        Me.grdLefttoRight.VerticalScrollBarWidth = 30
        Me.grdLefttoRight.Visible = False
        '
        'grdLefttoRight_Sheet1
        '
        Me.grdLefttoRight_Sheet1.Reset()
        Me.grdLefttoRight_Sheet1.SheetName = "Sheet1"
        Me.grdLefttoRight_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grdLefttoRight_Sheet1.ColumnCount = 6
        Me.grdLefttoRight_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Simple1
        Me.grdLefttoRight_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLefttoRight_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.Columns.Get(3).Width = 80.0!
        Me.grdLefttoRight_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.Columns.Get(5).ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.DefaultStyle.Locked = False
        Me.grdLefttoRight_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.grdLefttoRight_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.grdLefttoRight_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.grdLefttoRight_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.GrayAreaBackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.LockBackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.grdLefttoRight_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.grdLefttoRight_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.SelectionBackColor = System.Drawing.Color.LightYellow
        Me.grdLefttoRight_Sheet1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.[Single]
        Me.grdLefttoRight_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.grdLefttoRight_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.Locked = False
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grdLefttoRight_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grdLefttoRight_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MenuStrip1.BackColor = System.Drawing.Color.DimGray
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuRead, Me.mnuSend})
        Me.MenuStrip1.Location = New System.Drawing.Point(12, 35)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(168, 29)
        Me.MenuStrip1.TabIndex = 219
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.BackColor = System.Drawing.Color.DimGray
        Me.mnuFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.mnuDelete})
        Me.mnuFile.ForeColor = System.Drawing.Color.White
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(46, 25)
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
        Me.mnuRead.Size = New System.Drawing.Size(57, 25)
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
        Me.mnuSend.Size = New System.Drawing.Size(57, 25)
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
        'btnAdjustRail
        '
        Me.btnAdjustRail.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnAdjustRail.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdjustRail.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnAdjustRail.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdjustRail.Appearance.Options.UseFont = True
        Me.btnAdjustRail.Appearance.Options.UseForeColor = True
        Me.btnAdjustRail.Appearance.Options.UseImageAlign = True
        Me.btnAdjustRail.Appearance.Options.UseTextOptions = True
        Me.btnAdjustRail.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnAdjustRail.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnAdjustRail.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnAdjustRail.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnAdjustRail.Location = New System.Drawing.Point(204, 76)
        Me.btnAdjustRail.Name = "btnAdjustRail"
        Me.btnAdjustRail.Size = New System.Drawing.Size(189, 37)
        Me.btnAdjustRail.TabIndex = 221
        Me.btnAdjustRail.Text = "Adjust Rail"
        '
        'btnAdjustCapping
        '
        Me.btnAdjustCapping.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnAdjustCapping.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdjustCapping.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnAdjustCapping.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdjustCapping.Appearance.Options.UseFont = True
        Me.btnAdjustCapping.Appearance.Options.UseForeColor = True
        Me.btnAdjustCapping.Appearance.Options.UseImageAlign = True
        Me.btnAdjustCapping.Appearance.Options.UseTextOptions = True
        Me.btnAdjustCapping.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnAdjustCapping.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnAdjustCapping.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnAdjustCapping.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnAdjustCapping.Location = New System.Drawing.Point(12, 76)
        Me.btnAdjustCapping.Name = "btnAdjustCapping"
        Me.btnAdjustCapping.Size = New System.Drawing.Size(188, 37)
        Me.btnAdjustCapping.TabIndex = 220
        Me.btnAdjustCapping.Text = "Adjust Capping"
        '
        'pnHelp
        '
        Me.pnHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnHelp.Controls.Add(Me.Tab)
        Me.pnHelp.Location = New System.Drawing.Point(397, 129)
        Me.pnHelp.Name = "pnHelp"
        Me.pnHelp.Size = New System.Drawing.Size(0, 463)
        Me.pnHelp.TabIndex = 222
        '
        'Tab
        '
        Me.Tab.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tab.Controls.Add(Me.Help1)
        Me.Tab.Controls.Add(Me.Help2)
        Me.Tab.Controls.Add(Me.Help3)
        Me.Tab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab.Location = New System.Drawing.Point(0, 0)
        Me.Tab.Name = "Tab"
        Me.Tab.ShowTabs = False
        Me.Tab.Size = New System.Drawing.Size(0, 463)
        Me.Tab.TabIndex = 45
        Me.Tab.TabsSpacing = 0
        Me.Tab.TabStyle = C1.Win.C1Command.TabStyleEnum.VisualStudio
        Me.Tab.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.Tab.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Black
        '
        'Help1
        '
        Me.Help1.BackColor = System.Drawing.Color.DimGray
        Me.Help1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help1.Controls.Add(Me.btnCloseHelp)
        Me.Help1.Controls.Add(Me.lblHelp1)
        Me.Help1.Location = New System.Drawing.Point(0, 1)
        Me.Help1.Name = "Help1"
        Me.Help1.Size = New System.Drawing.Size(0, 462)
        Me.Help1.TabBackColor = System.Drawing.Color.DimGray
        Me.Help1.TabIndex = 0
        Me.Help1.Text = "Page4"
        '
        'btnCloseHelp
        '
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
        Me.btnCloseHelp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnCloseHelp.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnCloseHelp.Location = New System.Drawing.Point(0, 417)
        Me.btnCloseHelp.Name = "btnCloseHelp"
        Me.btnCloseHelp.Size = New System.Drawing.Size(0, 45)
        Me.btnCloseHelp.TabIndex = 196
        Me.btnCloseHelp.Text = "Close"
        '
        'lblHelp1
        '
        Me.lblHelp1.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblHelp1.ForeColor = System.Drawing.Color.White
        Me.lblHelp1.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp1.Name = "lblHelp1"
        Me.lblHelp1.Size = New System.Drawing.Size(0, 462)
        Me.lblHelp1.TabIndex = 1
        Me.lblHelp1.Text = "Label1"
        '
        'Help2
        '
        Me.Help2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help2.Controls.Add(Me.lblHelp2)
        Me.Help2.Location = New System.Drawing.Point(0, 1)
        Me.Help2.Name = "Help2"
        Me.Help2.Size = New System.Drawing.Size(0, 462)
        Me.Help2.TabIndex = 1
        Me.Help2.Text = "Page4"
        '
        'lblHelp2
        '
        Me.lblHelp2.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblHelp2.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp2.Name = "lblHelp2"
        Me.lblHelp2.Size = New System.Drawing.Size(0, 462)
        Me.lblHelp2.TabIndex = 2
        Me.lblHelp2.Text = "Label1"
        '
        'Help3
        '
        Me.Help3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help3.Controls.Add(Me.lblHelp3)
        Me.Help3.Location = New System.Drawing.Point(0, 1)
        Me.Help3.Name = "Help3"
        Me.Help3.Size = New System.Drawing.Size(0, 462)
        Me.Help3.TabIndex = 2
        Me.Help3.Text = "Page4"
        '
        'lblHelp3
        '
        Me.lblHelp3.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp3.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblHelp3.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp3.Name = "lblHelp3"
        Me.lblHelp3.Size = New System.Drawing.Size(0, 462)
        Me.lblHelp3.TabIndex = 2
        Me.lblHelp3.Text = "Label1"
        '
        'lblCent
        '
        Me.lblCent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCent.BackColor = System.Drawing.Color.Transparent
        Me.lblCent.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.lblCent.ForeColor = System.Drawing.Color.White
        Me.lblCent.Location = New System.Drawing.Point(905, 321)
        Me.lblCent.Name = "lblCent"
        Me.lblCent.Size = New System.Drawing.Size(115, 26)
        Me.lblCent.TabIndex = 224
        Me.lblCent.Text = "Centimeters"
        Me.lblCent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInches
        '
        Me.lblInches.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblInches.BackColor = System.Drawing.Color.Transparent
        Me.lblInches.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.lblInches.ForeColor = System.Drawing.Color.White
        Me.lblInches.Location = New System.Drawing.Point(830, 321)
        Me.lblInches.Name = "lblInches"
        Me.lblInches.Size = New System.Drawing.Size(71, 26)
        Me.lblInches.TabIndex = 223
        Me.lblInches.Text = "Inches"
        Me.lblInches.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(397, 501)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(185, 102)
        Me.Label1.TabIndex = 225
        Me.Label1.Text = "Choose Direction Below"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.grdRightToLeft)
        Me.C1Sizer1.Controls.Add(Me.btnMinus1)
        Me.C1Sizer1.Controls.Add(Me.btnMinus10)
        Me.C1Sizer1.Controls.Add(Me.btnPlus1)
        Me.C1Sizer1.Controls.Add(Me.pnHelp)
        Me.C1Sizer1.Controls.Add(Me.btnPlus10)
        Me.C1Sizer1.Controls.Add(Me.btnAdjustRail)
        Me.C1Sizer1.Controls.Add(Me.btnHelp)
        Me.C1Sizer1.Controls.Add(Me.btnAdjustCapping)
        Me.C1Sizer1.Controls.Add(Me.btnLeftToRight)
        Me.C1Sizer1.Controls.Add(Me.MenuStrip1)
        Me.C1Sizer1.Controls.Add(Me.btnRightToLeft)
        Me.C1Sizer1.Controls.Add(Me.lblLaneTo)
        Me.C1Sizer1.Controls.Add(Me.grdLefttoRight)
        Me.C1Sizer1.Controls.Add(Me.lblStartLane)
        Me.C1Sizer1.Controls.Add(Me.btnPrevious)
        Me.C1Sizer1.Controls.Add(Me.lblLaneTo2)
        Me.C1Sizer1.Controls.Add(Me.btnNext)
        Me.C1Sizer1.Controls.Add(Me.lblEndLane)
        Me.C1Sizer1.Controls.Add(Me.lblStep7ValueCent)
        Me.C1Sizer1.Controls.Add(Me.lblStep7)
        Me.C1Sizer1.Controls.Add(Me.lblStep7ValueInches)
        Me.C1Sizer1.Controls.Add(Me.lblStep7Value)
        Me.C1Sizer1.Controls.Add(Me.Label1)
        Me.C1Sizer1.Controls.Add(Me.lblCent)
        Me.C1Sizer1.Controls.Add(Me.lblInches)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 226
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pGlobalLaneToLaneAdjustments
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.C1Sizer1)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "pGlobalLaneToLaneAdjustments"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.grdRightToLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRightToLeft_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLefttoRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLefttoRight_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnHelp.ResumeLayout(False)
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        Me.Help1.ResumeLayout(False)
        Me.Help2.ResumeLayout(False)
        Me.Help3.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.C1Sizer1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header As Header
    Friend WithEvents btnRightToLeft As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnLeftToRight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnHelp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblEndLane As System.Windows.Forms.Label
    Friend WithEvents lblLaneTo2 As System.Windows.Forms.Label
    Friend WithEvents lblStartLane As System.Windows.Forms.Label
    Friend WithEvents lblLaneTo As System.Windows.Forms.Label
    Friend WithEvents lblStep7ValueCent As System.Windows.Forms.Label
    Friend WithEvents lblStep7ValueInches As System.Windows.Forms.Label
    Friend WithEvents lblStep7Value As System.Windows.Forms.Label
    Friend WithEvents lblStep7 As System.Windows.Forms.Label
    Friend WithEvents btnPrevious As JalveVex.Windows.Forms.Magnetic.ShapeButton
    Friend WithEvents btnNext As JalveVex.Windows.Forms.Magnetic.ShapeButton
    Friend WithEvents grdRightToLeft As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdRightToLeft_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grdLefttoRight As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdLefttoRight_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenLeftToRightFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenRightToLeftFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveLeftToRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveRightToLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteLeftToRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteRightToLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRead As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReadLeftToRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReadRightToLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSendLeftToRight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSendRightToLeft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnAdjustRail As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAdjustCapping As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnHelp As System.Windows.Forms.Panel
    Friend WithEvents Tab As C1.Win.C1Command.C1DockingTab
    Friend WithEvents Help1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents btnCloseHelp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHelp1 As System.Windows.Forms.Label
    Friend WithEvents Help2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp2 As System.Windows.Forms.Label
    Friend WithEvents Help3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp3 As System.Windows.Forms.Label
    Friend WithEvents lblCent As System.Windows.Forms.Label
    Friend WithEvents lblInches As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer

End Class
