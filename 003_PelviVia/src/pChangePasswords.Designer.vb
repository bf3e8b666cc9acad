<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pChangePasswords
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pChangePasswords))
        Me.Header = New PelviVia.Header()
        Me.lblPatternOverride = New DevExpress.XtraEditors.LabelControl()
        Me.lblPatternOverrideValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.lblChangePatternValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblChangePattern = New DevExpress.XtraEditors.LabelControl()
        Me.lbl7DayPlannerValue = New DevExpress.XtraEditors.LabelControl()
        Me.lbl7DayPlanner = New DevExpress.XtraEditors.LabelControl()
        Me.lblOilCalibrationValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblOilCalibration = New DevExpress.XtraEditors.LabelControl()
        Me.lblAdvancedLaneToLaneValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblAdvancedLaneToLane = New DevExpress.XtraEditors.LabelControl()
        Me.lblMachineSetupValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblMachineSetup = New DevExpress.XtraEditors.LabelControl()
        Me.lblUser1Value = New DevExpress.XtraEditors.LabelControl()
        Me.lblUser1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblUser3Value = New DevExpress.XtraEditors.LabelControl()
        Me.lblUser3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblUser2Value = New DevExpress.XtraEditors.LabelControl()
        Me.lblUser2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblM1Value = New DevExpress.XtraEditors.LabelControl()
        Me.lblM1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblM2Value = New DevExpress.XtraEditors.LabelControl()
        Me.lblM2 = New DevExpress.XtraEditors.LabelControl()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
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
        Me.Header.GoToPage = "MACHINE SETUP"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HeaderForeColor = System.Drawing.Color.White
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 41)
        Me.Header.TabIndex = 0
        Me.Header.Title = "PASSWORDS"
        '
        'lblPatternOverride
        '
        Me.lblPatternOverride.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPatternOverride.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblPatternOverride.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblPatternOverride.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblPatternOverride.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPatternOverride.Appearance.Options.UseBorderColor = True
        Me.lblPatternOverride.Appearance.Options.UseFont = True
        Me.lblPatternOverride.Appearance.Options.UseForeColor = True
        Me.lblPatternOverride.Appearance.Options.UseImageAlign = True
        Me.lblPatternOverride.Appearance.Options.UseTextOptions = True
        Me.lblPatternOverride.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblPatternOverride.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblPatternOverride.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblPatternOverride.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblPatternOverride.Location = New System.Drawing.Point(38, 151)
        Me.lblPatternOverride.Name = "lblPatternOverride"
        Me.lblPatternOverride.Size = New System.Drawing.Size(236, 41)
        Me.lblPatternOverride.TabIndex = 213
        Me.lblPatternOverride.Text = "Pattern Override"
        '
        'lblPatternOverrideValue
        '
        Me.lblPatternOverrideValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPatternOverrideValue.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblPatternOverrideValue.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblPatternOverrideValue.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblPatternOverrideValue.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPatternOverrideValue.Appearance.Options.UseBorderColor = True
        Me.lblPatternOverrideValue.Appearance.Options.UseFont = True
        Me.lblPatternOverrideValue.Appearance.Options.UseForeColor = True
        Me.lblPatternOverrideValue.Appearance.Options.UseImageAlign = True
        Me.lblPatternOverrideValue.Appearance.Options.UseTextOptions = True
        Me.lblPatternOverrideValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblPatternOverrideValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblPatternOverrideValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblPatternOverrideValue.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblPatternOverrideValue.Location = New System.Drawing.Point(278, 151)
        Me.lblPatternOverrideValue.Name = "lblPatternOverrideValue"
        Me.lblPatternOverrideValue.Size = New System.Drawing.Size(61, 41)
        Me.lblPatternOverrideValue.TabIndex = 214
        Me.lblPatternOverrideValue.Text = "32"
        '
        'lblHelp
        '
        Me.lblHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.White
        Me.lblHelp.Location = New System.Drawing.Point(667, 151)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(321, 320)
        Me.lblHelp.TabIndex = 215
        Me.lblHelp.Text = "Label1"
        '
        'lblChangePatternValue
        '
        Me.lblChangePatternValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblChangePatternValue.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblChangePatternValue.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblChangePatternValue.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblChangePatternValue.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblChangePatternValue.Appearance.Options.UseBorderColor = True
        Me.lblChangePatternValue.Appearance.Options.UseFont = True
        Me.lblChangePatternValue.Appearance.Options.UseForeColor = True
        Me.lblChangePatternValue.Appearance.Options.UseImageAlign = True
        Me.lblChangePatternValue.Appearance.Options.UseTextOptions = True
        Me.lblChangePatternValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblChangePatternValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblChangePatternValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblChangePatternValue.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblChangePatternValue.Location = New System.Drawing.Point(278, 231)
        Me.lblChangePatternValue.Name = "lblChangePatternValue"
        Me.lblChangePatternValue.Size = New System.Drawing.Size(61, 41)
        Me.lblChangePatternValue.TabIndex = 217
        Me.lblChangePatternValue.Text = "32"
        '
        'lblChangePattern
        '
        Me.lblChangePattern.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblChangePattern.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblChangePattern.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblChangePattern.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblChangePattern.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblChangePattern.Appearance.Options.UseBorderColor = True
        Me.lblChangePattern.Appearance.Options.UseFont = True
        Me.lblChangePattern.Appearance.Options.UseForeColor = True
        Me.lblChangePattern.Appearance.Options.UseImageAlign = True
        Me.lblChangePattern.Appearance.Options.UseTextOptions = True
        Me.lblChangePattern.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblChangePattern.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblChangePattern.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblChangePattern.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblChangePattern.Location = New System.Drawing.Point(38, 231)
        Me.lblChangePattern.Name = "lblChangePattern"
        Me.lblChangePattern.Size = New System.Drawing.Size(236, 41)
        Me.lblChangePattern.TabIndex = 216
        Me.lblChangePattern.Text = "Change Pattern"
        '
        'lbl7DayPlannerValue
        '
        Me.lbl7DayPlannerValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbl7DayPlannerValue.Appearance.BorderColor = System.Drawing.Color.White
        Me.lbl7DayPlannerValue.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lbl7DayPlannerValue.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl7DayPlannerValue.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl7DayPlannerValue.Appearance.Options.UseBorderColor = True
        Me.lbl7DayPlannerValue.Appearance.Options.UseFont = True
        Me.lbl7DayPlannerValue.Appearance.Options.UseForeColor = True
        Me.lbl7DayPlannerValue.Appearance.Options.UseImageAlign = True
        Me.lbl7DayPlannerValue.Appearance.Options.UseTextOptions = True
        Me.lbl7DayPlannerValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lbl7DayPlannerValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl7DayPlannerValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lbl7DayPlannerValue.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lbl7DayPlannerValue.Location = New System.Drawing.Point(278, 308)
        Me.lbl7DayPlannerValue.Name = "lbl7DayPlannerValue"
        Me.lbl7DayPlannerValue.Size = New System.Drawing.Size(61, 41)
        Me.lbl7DayPlannerValue.TabIndex = 219
        Me.lbl7DayPlannerValue.Text = "32"
        '
        'lbl7DayPlanner
        '
        Me.lbl7DayPlanner.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbl7DayPlanner.Appearance.BorderColor = System.Drawing.Color.White
        Me.lbl7DayPlanner.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lbl7DayPlanner.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl7DayPlanner.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl7DayPlanner.Appearance.Options.UseBorderColor = True
        Me.lbl7DayPlanner.Appearance.Options.UseFont = True
        Me.lbl7DayPlanner.Appearance.Options.UseForeColor = True
        Me.lbl7DayPlanner.Appearance.Options.UseImageAlign = True
        Me.lbl7DayPlanner.Appearance.Options.UseTextOptions = True
        Me.lbl7DayPlanner.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lbl7DayPlanner.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl7DayPlanner.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lbl7DayPlanner.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lbl7DayPlanner.Location = New System.Drawing.Point(38, 308)
        Me.lbl7DayPlanner.Name = "lbl7DayPlanner"
        Me.lbl7DayPlanner.Size = New System.Drawing.Size(236, 41)
        Me.lbl7DayPlanner.TabIndex = 218
        Me.lbl7DayPlanner.Text = "7 Day Planner"
        '
        'lblOilCalibrationValue
        '
        Me.lblOilCalibrationValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblOilCalibrationValue.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblOilCalibrationValue.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblOilCalibrationValue.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblOilCalibrationValue.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOilCalibrationValue.Appearance.Options.UseBorderColor = True
        Me.lblOilCalibrationValue.Appearance.Options.UseFont = True
        Me.lblOilCalibrationValue.Appearance.Options.UseForeColor = True
        Me.lblOilCalibrationValue.Appearance.Options.UseImageAlign = True
        Me.lblOilCalibrationValue.Appearance.Options.UseTextOptions = True
        Me.lblOilCalibrationValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblOilCalibrationValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOilCalibrationValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblOilCalibrationValue.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblOilCalibrationValue.Location = New System.Drawing.Point(278, 386)
        Me.lblOilCalibrationValue.Name = "lblOilCalibrationValue"
        Me.lblOilCalibrationValue.Size = New System.Drawing.Size(61, 41)
        Me.lblOilCalibrationValue.TabIndex = 221
        Me.lblOilCalibrationValue.Text = "32"
        '
        'lblOilCalibration
        '
        Me.lblOilCalibration.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblOilCalibration.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblOilCalibration.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblOilCalibration.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblOilCalibration.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOilCalibration.Appearance.Options.UseBorderColor = True
        Me.lblOilCalibration.Appearance.Options.UseFont = True
        Me.lblOilCalibration.Appearance.Options.UseForeColor = True
        Me.lblOilCalibration.Appearance.Options.UseImageAlign = True
        Me.lblOilCalibration.Appearance.Options.UseTextOptions = True
        Me.lblOilCalibration.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblOilCalibration.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblOilCalibration.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblOilCalibration.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblOilCalibration.Location = New System.Drawing.Point(38, 386)
        Me.lblOilCalibration.Name = "lblOilCalibration"
        Me.lblOilCalibration.Size = New System.Drawing.Size(236, 41)
        Me.lblOilCalibration.TabIndex = 220
        Me.lblOilCalibration.Text = "Oil Calibration"
        '
        'lblAdvancedLaneToLaneValue
        '
        Me.lblAdvancedLaneToLaneValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAdvancedLaneToLaneValue.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblAdvancedLaneToLaneValue.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblAdvancedLaneToLaneValue.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblAdvancedLaneToLaneValue.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAdvancedLaneToLaneValue.Appearance.Options.UseBorderColor = True
        Me.lblAdvancedLaneToLaneValue.Appearance.Options.UseFont = True
        Me.lblAdvancedLaneToLaneValue.Appearance.Options.UseForeColor = True
        Me.lblAdvancedLaneToLaneValue.Appearance.Options.UseImageAlign = True
        Me.lblAdvancedLaneToLaneValue.Appearance.Options.UseTextOptions = True
        Me.lblAdvancedLaneToLaneValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblAdvancedLaneToLaneValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAdvancedLaneToLaneValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblAdvancedLaneToLaneValue.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblAdvancedLaneToLaneValue.Location = New System.Drawing.Point(278, 538)
        Me.lblAdvancedLaneToLaneValue.Name = "lblAdvancedLaneToLaneValue"
        Me.lblAdvancedLaneToLaneValue.Size = New System.Drawing.Size(61, 41)
        Me.lblAdvancedLaneToLaneValue.TabIndex = 225
        Me.lblAdvancedLaneToLaneValue.Text = "32"
        '
        'lblAdvancedLaneToLane
        '
        Me.lblAdvancedLaneToLane.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAdvancedLaneToLane.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblAdvancedLaneToLane.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblAdvancedLaneToLane.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblAdvancedLaneToLane.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAdvancedLaneToLane.Appearance.Options.UseBorderColor = True
        Me.lblAdvancedLaneToLane.Appearance.Options.UseFont = True
        Me.lblAdvancedLaneToLane.Appearance.Options.UseForeColor = True
        Me.lblAdvancedLaneToLane.Appearance.Options.UseImageAlign = True
        Me.lblAdvancedLaneToLane.Appearance.Options.UseTextOptions = True
        Me.lblAdvancedLaneToLane.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblAdvancedLaneToLane.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAdvancedLaneToLane.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblAdvancedLaneToLane.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblAdvancedLaneToLane.Location = New System.Drawing.Point(38, 538)
        Me.lblAdvancedLaneToLane.Name = "lblAdvancedLaneToLane"
        Me.lblAdvancedLaneToLane.Size = New System.Drawing.Size(236, 41)
        Me.lblAdvancedLaneToLane.TabIndex = 224
        Me.lblAdvancedLaneToLane.Text = "Advanced Lane To Lane"
        '
        'lblMachineSetupValue
        '
        Me.lblMachineSetupValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMachineSetupValue.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblMachineSetupValue.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblMachineSetupValue.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblMachineSetupValue.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMachineSetupValue.Appearance.Options.UseBorderColor = True
        Me.lblMachineSetupValue.Appearance.Options.UseFont = True
        Me.lblMachineSetupValue.Appearance.Options.UseForeColor = True
        Me.lblMachineSetupValue.Appearance.Options.UseImageAlign = True
        Me.lblMachineSetupValue.Appearance.Options.UseTextOptions = True
        Me.lblMachineSetupValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblMachineSetupValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMachineSetupValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblMachineSetupValue.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblMachineSetupValue.Location = New System.Drawing.Point(278, 460)
        Me.lblMachineSetupValue.Name = "lblMachineSetupValue"
        Me.lblMachineSetupValue.Size = New System.Drawing.Size(61, 41)
        Me.lblMachineSetupValue.TabIndex = 223
        Me.lblMachineSetupValue.Text = "32"
        '
        'lblMachineSetup
        '
        Me.lblMachineSetup.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMachineSetup.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblMachineSetup.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblMachineSetup.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblMachineSetup.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMachineSetup.Appearance.Options.UseBorderColor = True
        Me.lblMachineSetup.Appearance.Options.UseFont = True
        Me.lblMachineSetup.Appearance.Options.UseForeColor = True
        Me.lblMachineSetup.Appearance.Options.UseImageAlign = True
        Me.lblMachineSetup.Appearance.Options.UseTextOptions = True
        Me.lblMachineSetup.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblMachineSetup.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMachineSetup.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblMachineSetup.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblMachineSetup.Location = New System.Drawing.Point(38, 460)
        Me.lblMachineSetup.Name = "lblMachineSetup"
        Me.lblMachineSetup.Size = New System.Drawing.Size(236, 41)
        Me.lblMachineSetup.TabIndex = 222
        Me.lblMachineSetup.Text = "Machine Setup"
        '
        'lblUser1Value
        '
        Me.lblUser1Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblUser1Value.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblUser1Value.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblUser1Value.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblUser1Value.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUser1Value.Appearance.Options.UseBorderColor = True
        Me.lblUser1Value.Appearance.Options.UseFont = True
        Me.lblUser1Value.Appearance.Options.UseForeColor = True
        Me.lblUser1Value.Appearance.Options.UseImageAlign = True
        Me.lblUser1Value.Appearance.Options.UseTextOptions = True
        Me.lblUser1Value.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUser1Value.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUser1Value.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblUser1Value.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblUser1Value.Location = New System.Drawing.Point(589, 151)
        Me.lblUser1Value.Name = "lblUser1Value"
        Me.lblUser1Value.Size = New System.Drawing.Size(61, 41)
        Me.lblUser1Value.TabIndex = 227
        Me.lblUser1Value.Text = "32"
        '
        'lblUser1
        '
        Me.lblUser1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblUser1.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblUser1.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblUser1.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblUser1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUser1.Appearance.Options.UseBorderColor = True
        Me.lblUser1.Appearance.Options.UseFont = True
        Me.lblUser1.Appearance.Options.UseForeColor = True
        Me.lblUser1.Appearance.Options.UseImageAlign = True
        Me.lblUser1.Appearance.Options.UseTextOptions = True
        Me.lblUser1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblUser1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUser1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblUser1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblUser1.Location = New System.Drawing.Point(365, 151)
        Me.lblUser1.Name = "lblUser1"
        Me.lblUser1.Size = New System.Drawing.Size(220, 41)
        Me.lblUser1.TabIndex = 226
        Me.lblUser1.Text = "User #1"
        '
        'lblUser3Value
        '
        Me.lblUser3Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblUser3Value.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblUser3Value.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblUser3Value.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblUser3Value.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUser3Value.Appearance.Options.UseBorderColor = True
        Me.lblUser3Value.Appearance.Options.UseFont = True
        Me.lblUser3Value.Appearance.Options.UseForeColor = True
        Me.lblUser3Value.Appearance.Options.UseImageAlign = True
        Me.lblUser3Value.Appearance.Options.UseTextOptions = True
        Me.lblUser3Value.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUser3Value.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUser3Value.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblUser3Value.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblUser3Value.Location = New System.Drawing.Point(589, 308)
        Me.lblUser3Value.Name = "lblUser3Value"
        Me.lblUser3Value.Size = New System.Drawing.Size(61, 41)
        Me.lblUser3Value.TabIndex = 229
        Me.lblUser3Value.Text = "32"
        '
        'lblUser3
        '
        Me.lblUser3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblUser3.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblUser3.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblUser3.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblUser3.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUser3.Appearance.Options.UseBorderColor = True
        Me.lblUser3.Appearance.Options.UseFont = True
        Me.lblUser3.Appearance.Options.UseForeColor = True
        Me.lblUser3.Appearance.Options.UseImageAlign = True
        Me.lblUser3.Appearance.Options.UseTextOptions = True
        Me.lblUser3.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblUser3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUser3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblUser3.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblUser3.Location = New System.Drawing.Point(365, 308)
        Me.lblUser3.Name = "lblUser3"
        Me.lblUser3.Size = New System.Drawing.Size(220, 41)
        Me.lblUser3.TabIndex = 228
        Me.lblUser3.Text = "User #3"
        '
        'lblUser2Value
        '
        Me.lblUser2Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblUser2Value.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblUser2Value.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblUser2Value.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblUser2Value.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUser2Value.Appearance.Options.UseBorderColor = True
        Me.lblUser2Value.Appearance.Options.UseFont = True
        Me.lblUser2Value.Appearance.Options.UseForeColor = True
        Me.lblUser2Value.Appearance.Options.UseImageAlign = True
        Me.lblUser2Value.Appearance.Options.UseTextOptions = True
        Me.lblUser2Value.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblUser2Value.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUser2Value.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblUser2Value.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblUser2Value.Location = New System.Drawing.Point(589, 231)
        Me.lblUser2Value.Name = "lblUser2Value"
        Me.lblUser2Value.Size = New System.Drawing.Size(61, 41)
        Me.lblUser2Value.TabIndex = 231
        Me.lblUser2Value.Text = "32"
        '
        'lblUser2
        '
        Me.lblUser2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblUser2.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblUser2.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblUser2.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblUser2.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUser2.Appearance.Options.UseBorderColor = True
        Me.lblUser2.Appearance.Options.UseFont = True
        Me.lblUser2.Appearance.Options.UseForeColor = True
        Me.lblUser2.Appearance.Options.UseImageAlign = True
        Me.lblUser2.Appearance.Options.UseTextOptions = True
        Me.lblUser2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblUser2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUser2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblUser2.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblUser2.Location = New System.Drawing.Point(365, 231)
        Me.lblUser2.Name = "lblUser2"
        Me.lblUser2.Size = New System.Drawing.Size(220, 41)
        Me.lblUser2.TabIndex = 230
        Me.lblUser2.Text = "User #2"
        '
        'lblM1Value
        '
        Me.lblM1Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblM1Value.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblM1Value.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblM1Value.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblM1Value.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblM1Value.Appearance.Options.UseBorderColor = True
        Me.lblM1Value.Appearance.Options.UseFont = True
        Me.lblM1Value.Appearance.Options.UseForeColor = True
        Me.lblM1Value.Appearance.Options.UseImageAlign = True
        Me.lblM1Value.Appearance.Options.UseTextOptions = True
        Me.lblM1Value.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblM1Value.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblM1Value.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblM1Value.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblM1Value.Location = New System.Drawing.Point(589, 386)
        Me.lblM1Value.Name = "lblM1Value"
        Me.lblM1Value.Size = New System.Drawing.Size(61, 41)
        Me.lblM1Value.TabIndex = 233
        Me.lblM1Value.Text = "32"
        '
        'lblM1
        '
        Me.lblM1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblM1.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblM1.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblM1.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblM1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblM1.Appearance.Options.UseBorderColor = True
        Me.lblM1.Appearance.Options.UseFont = True
        Me.lblM1.Appearance.Options.UseForeColor = True
        Me.lblM1.Appearance.Options.UseImageAlign = True
        Me.lblM1.Appearance.Options.UseTextOptions = True
        Me.lblM1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblM1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblM1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblM1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblM1.Location = New System.Drawing.Point(365, 386)
        Me.lblM1.Name = "lblM1"
        Me.lblM1.Size = New System.Drawing.Size(220, 41)
        Me.lblM1.TabIndex = 232
        Me.lblM1.Text = "Master #1"
        '
        'lblM2Value
        '
        Me.lblM2Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblM2Value.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblM2Value.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblM2Value.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblM2Value.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblM2Value.Appearance.Options.UseBorderColor = True
        Me.lblM2Value.Appearance.Options.UseFont = True
        Me.lblM2Value.Appearance.Options.UseForeColor = True
        Me.lblM2Value.Appearance.Options.UseImageAlign = True
        Me.lblM2Value.Appearance.Options.UseTextOptions = True
        Me.lblM2Value.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblM2Value.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblM2Value.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblM2Value.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblM2Value.Location = New System.Drawing.Point(589, 460)
        Me.lblM2Value.Name = "lblM2Value"
        Me.lblM2Value.Size = New System.Drawing.Size(61, 41)
        Me.lblM2Value.TabIndex = 235
        Me.lblM2Value.Text = "32"
        '
        'lblM2
        '
        Me.lblM2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblM2.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblM2.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblM2.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblM2.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblM2.Appearance.Options.UseBorderColor = True
        Me.lblM2.Appearance.Options.UseFont = True
        Me.lblM2.Appearance.Options.UseForeColor = True
        Me.lblM2.Appearance.Options.UseImageAlign = True
        Me.lblM2.Appearance.Options.UseTextOptions = True
        Me.lblM2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblM2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblM2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblM2.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblM2.Location = New System.Drawing.Point(365, 460)
        Me.lblM2.Name = "lblM2"
        Me.lblM2.Size = New System.Drawing.Size(220, 41)
        Me.lblM2.TabIndex = 234
        Me.lblM2.Text = "Master #2"
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.lblMachineSetup)
        Me.C1Sizer1.Controls.Add(Me.lblM2Value)
        Me.C1Sizer1.Controls.Add(Me.lblPatternOverride)
        Me.C1Sizer1.Controls.Add(Me.lblM2)
        Me.C1Sizer1.Controls.Add(Me.lblPatternOverrideValue)
        Me.C1Sizer1.Controls.Add(Me.lblM1Value)
        Me.C1Sizer1.Controls.Add(Me.lblHelp)
        Me.C1Sizer1.Controls.Add(Me.lblM1)
        Me.C1Sizer1.Controls.Add(Me.lblChangePattern)
        Me.C1Sizer1.Controls.Add(Me.lblUser2Value)
        Me.C1Sizer1.Controls.Add(Me.lblChangePatternValue)
        Me.C1Sizer1.Controls.Add(Me.lblUser2)
        Me.C1Sizer1.Controls.Add(Me.lbl7DayPlanner)
        Me.C1Sizer1.Controls.Add(Me.lblUser3Value)
        Me.C1Sizer1.Controls.Add(Me.lbl7DayPlannerValue)
        Me.C1Sizer1.Controls.Add(Me.lblUser3)
        Me.C1Sizer1.Controls.Add(Me.lblOilCalibration)
        Me.C1Sizer1.Controls.Add(Me.lblUser1Value)
        Me.C1Sizer1.Controls.Add(Me.lblOilCalibrationValue)
        Me.C1Sizer1.Controls.Add(Me.lblUser1)
        Me.C1Sizer1.Controls.Add(Me.lblMachineSetupValue)
        Me.C1Sizer1.Controls.Add(Me.lblAdvancedLaneToLaneValue)
        Me.C1Sizer1.Controls.Add(Me.lblAdvancedLaneToLane)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 236
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pChangePasswords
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
        Me.Name = "pChangePasswords"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header As PelviVia.Header
    Friend WithEvents lblPatternOverride As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPatternOverrideValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents lblChangePatternValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblChangePattern As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl7DayPlannerValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl7DayPlanner As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOilCalibrationValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblOilCalibration As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAdvancedLaneToLaneValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAdvancedLaneToLane As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMachineSetupValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMachineSetup As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUser1Value As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUser1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUser3Value As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUser3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUser2Value As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUser2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblM1Value As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblM1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblM2Value As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblM2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
End Class
