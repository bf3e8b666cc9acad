<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pMachineSetup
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pMachineSetup))
        Me.lblProgramVersion = New System.Windows.Forms.Label()
        Me.btnHelpNext = New JalveVex.Windows.Forms.Magnetic.Shape3DButton()
        Me.btnHelpBack = New JalveVex.Windows.Forms.Magnetic.Shape3DButton()
        Me.Tab = New C1.Win.C1Command.C1DockingTab()
        Me.Help1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblHelp1 = New System.Windows.Forms.Label()
        Me.Help2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblHelp2 = New System.Windows.Forms.Label()
        Me.Help3 = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblHelp3 = New System.Windows.Forms.Label()
        Me.lblSwitchMachines = New DevExpress.XtraEditors.LabelControl()
        Me.lblPasswordStart = New DevExpress.XtraEditors.LabelControl()
        Me.lblChangePasswords = New DevExpress.XtraEditors.LabelControl()
        Me.lblNumberOfLanes = New DevExpress.XtraEditors.LabelControl()
        Me.lblNumberLanesValue = New DevExpress.XtraEditors.LabelControl()
        Me.lblSqueegeeWipeON = New DevExpress.XtraEditors.LabelControl()
        Me.lblIONQuickStartOFF = New DevExpress.XtraEditors.LabelControl()
        Me.lblMoonWalkSetup = New DevExpress.XtraEditors.LabelControl()
        Me.lblAutoBurnOFF = New DevExpress.XtraEditors.LabelControl()
        Me.lblVacuumDisabledOnTheApproach = New DevExpress.XtraEditors.LabelControl()
        Me.lblApproachBuzzerON = New DevExpress.XtraEditors.LabelControl()
        Me.lblSystemMenuEnabled = New DevExpress.XtraEditors.LabelControl()
        Me.PopLanes = New Syncfusion.Windows.Forms.PopupControlContainer(Me.components)
        Me.btnPlus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblReadClose = New System.Windows.Forms.Label()
        Me.lblReadWrite = New System.Windows.Forms.Label()
        Me.Header = New PelviVia.Header()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.Help1.SuspendLayout()
        Me.Help2.SuspendLayout()
        Me.Help3.SuspendLayout()
        Me.PopLanes.SuspendLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblProgramVersion
        '
        Me.lblProgramVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblProgramVersion.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgramVersion.ForeColor = System.Drawing.Color.White
        Me.lblProgramVersion.Location = New System.Drawing.Point(15, 17)
        Me.lblProgramVersion.Name = "lblProgramVersion"
        Me.lblProgramVersion.Size = New System.Drawing.Size(196, 32)
        Me.lblProgramVersion.TabIndex = 86
        Me.lblProgramVersion.Text = "Program Version"
        '
        'btnHelpNext
        '
        Me.btnHelpNext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHelpNext.BackColor = System.Drawing.Color.Transparent
        Me.btnHelpNext.FaceColor = System.Drawing.Color.Transparent
        Me.btnHelpNext.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold)
        Me.btnHelpNext.Location = New System.Drawing.Point(918, 548)
        Me.btnHelpNext.Name = "btnHelpNext"
        Me.btnHelpNext.PressedColor = System.Drawing.Color.Lime
        Me.btnHelpNext.Shape = JalveVex.Windows.Forms.Magnetic.ShapeKinds.Arrow
        Me.btnHelpNext.Size = New System.Drawing.Size(77, 49)
        Me.btnHelpNext.TabIndex = 89
        Me.btnHelpNext.Text3D = New JalveVex.Windows.Forms.Magnetic.Text3D(True, True, System.Drawing.Color.DarkGray, System.Drawing.Color.White)
        '
        'btnHelpBack
        '
        Me.btnHelpBack.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHelpBack.BackColor = System.Drawing.Color.Transparent
        Me.btnHelpBack.FaceColor = System.Drawing.Color.Transparent
        Me.btnHelpBack.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold)
        Me.btnHelpBack.Location = New System.Drawing.Point(566, 548)
        Me.btnHelpBack.Name = "btnHelpBack"
        Me.btnHelpBack.PressedColor = System.Drawing.Color.Lime
        Me.btnHelpBack.Shape = JalveVex.Windows.Forms.Magnetic.ShapeKinds.LeftArrow
        Me.btnHelpBack.Size = New System.Drawing.Size(81, 49)
        Me.btnHelpBack.TabIndex = 88
        Me.btnHelpBack.Text3D = New JalveVex.Windows.Forms.Magnetic.Text3D(True, True, System.Drawing.Color.DarkGray, System.Drawing.Color.White)
        '
        'Tab
        '
        Me.Tab.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Tab.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Tab.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tab.Controls.Add(Me.Help1)
        Me.Tab.Controls.Add(Me.Help2)
        Me.Tab.Controls.Add(Me.Help3)
        Me.Tab.Location = New System.Drawing.Point(576, 132)
        Me.Tab.Name = "Tab"
        Me.Tab.ShowTabs = False
        Me.Tab.Size = New System.Drawing.Size(438, 412)
        Me.Tab.TabIndex = 87
        Me.Tab.TabsSpacing = 0
        Me.Tab.TabStyle = C1.Win.C1Command.TabStyleEnum.OffVS2005
        Me.Tab.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.Tab.VisualStyleBase = C1.Win.C1Command.VisualStyle.VS2010
        '
        'Help1
        '
        Me.Help1.BackColor = System.Drawing.Color.DimGray
        Me.Help1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help1.Controls.Add(Me.lblHelp1)
        Me.Help1.ForeColor = System.Drawing.Color.White
        Me.Help1.Location = New System.Drawing.Point(0, 1)
        Me.Help1.Name = "Help1"
        Me.Help1.Size = New System.Drawing.Size(438, 411)
        Me.Help1.TabIndex = 0
        Me.Help1.Text = "Page1"
        '
        'lblHelp1
        '
        Me.lblHelp1.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp1.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.lblHelp1.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp1.Name = "lblHelp1"
        Me.lblHelp1.Size = New System.Drawing.Size(438, 411)
        Me.lblHelp1.TabIndex = 1
        Me.lblHelp1.Text = "Label1"
        '
        'Help2
        '
        Me.Help2.BackColor = System.Drawing.Color.DimGray
        Me.Help2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help2.Controls.Add(Me.lblHelp2)
        Me.Help2.ForeColor = System.Drawing.Color.White
        Me.Help2.Location = New System.Drawing.Point(0, 1)
        Me.Help2.Name = "Help2"
        Me.Help2.Size = New System.Drawing.Size(438, 411)
        Me.Help2.TabIndex = 1
        Me.Help2.Text = "Page2"
        '
        'lblHelp2
        '
        Me.lblHelp2.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp2.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.lblHelp2.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp2.Name = "lblHelp2"
        Me.lblHelp2.Size = New System.Drawing.Size(438, 411)
        Me.lblHelp2.TabIndex = 2
        Me.lblHelp2.Text = "Label1"
        '
        'Help3
        '
        Me.Help3.BackColor = System.Drawing.Color.DimGray
        Me.Help3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help3.Controls.Add(Me.lblHelp3)
        Me.Help3.ForeColor = System.Drawing.Color.White
        Me.Help3.Location = New System.Drawing.Point(0, 1)
        Me.Help3.Name = "Help3"
        Me.Help3.Size = New System.Drawing.Size(438, 411)
        Me.Help3.TabIndex = 2
        Me.Help3.Text = "3"
        '
        'lblHelp3
        '
        Me.lblHelp3.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp3.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.lblHelp3.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp3.Name = "lblHelp3"
        Me.lblHelp3.Size = New System.Drawing.Size(438, 411)
        Me.lblHelp3.TabIndex = 2
        Me.lblHelp3.Text = "Label1"
        '
        'lblSwitchMachines
        '
        Me.lblSwitchMachines.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSwitchMachines.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblSwitchMachines.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblSwitchMachines.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblSwitchMachines.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSwitchMachines.Appearance.Options.UseBorderColor = True
        Me.lblSwitchMachines.Appearance.Options.UseFont = True
        Me.lblSwitchMachines.Appearance.Options.UseForeColor = True
        Me.lblSwitchMachines.Appearance.Options.UseImageAlign = True
        Me.lblSwitchMachines.Appearance.Options.UseTextOptions = True
        Me.lblSwitchMachines.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblSwitchMachines.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSwitchMachines.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblSwitchMachines.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblSwitchMachines.Location = New System.Drawing.Point(15, 132)
        Me.lblSwitchMachines.Name = "lblSwitchMachines"
        Me.lblSwitchMachines.Size = New System.Drawing.Size(264, 42)
        Me.lblSwitchMachines.TabIndex = 212
        Me.lblSwitchMachines.Text = "Walker"
        '
        'lblPasswordStart
        '
        Me.lblPasswordStart.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPasswordStart.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblPasswordStart.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblPasswordStart.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblPasswordStart.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPasswordStart.Appearance.Options.UseBorderColor = True
        Me.lblPasswordStart.Appearance.Options.UseFont = True
        Me.lblPasswordStart.Appearance.Options.UseForeColor = True
        Me.lblPasswordStart.Appearance.Options.UseImageAlign = True
        Me.lblPasswordStart.Appearance.Options.UseTextOptions = True
        Me.lblPasswordStart.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblPasswordStart.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblPasswordStart.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblPasswordStart.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblPasswordStart.Location = New System.Drawing.Point(15, 195)
        Me.lblPasswordStart.Name = "lblPasswordStart"
        Me.lblPasswordStart.Size = New System.Drawing.Size(264, 41)
        Me.lblPasswordStart.TabIndex = 213
        Me.lblPasswordStart.Text = "Password Start ON"
        '
        'lblChangePasswords
        '
        Me.lblChangePasswords.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblChangePasswords.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblChangePasswords.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblChangePasswords.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblChangePasswords.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblChangePasswords.Appearance.Options.UseBorderColor = True
        Me.lblChangePasswords.Appearance.Options.UseFont = True
        Me.lblChangePasswords.Appearance.Options.UseForeColor = True
        Me.lblChangePasswords.Appearance.Options.UseImageAlign = True
        Me.lblChangePasswords.Appearance.Options.UseTextOptions = True
        Me.lblChangePasswords.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblChangePasswords.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblChangePasswords.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblChangePasswords.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblChangePasswords.Location = New System.Drawing.Point(15, 257)
        Me.lblChangePasswords.Name = "lblChangePasswords"
        Me.lblChangePasswords.Size = New System.Drawing.Size(264, 45)
        Me.lblChangePasswords.TabIndex = 214
        Me.lblChangePasswords.Text = "Change Passwords"
        '
        'lblNumberOfLanes
        '
        Me.lblNumberOfLanes.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNumberOfLanes.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblNumberOfLanes.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblNumberOfLanes.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblNumberOfLanes.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNumberOfLanes.Appearance.Options.UseBorderColor = True
        Me.lblNumberOfLanes.Appearance.Options.UseFont = True
        Me.lblNumberOfLanes.Appearance.Options.UseForeColor = True
        Me.lblNumberOfLanes.Appearance.Options.UseImageAlign = True
        Me.lblNumberOfLanes.Appearance.Options.UseTextOptions = True
        Me.lblNumberOfLanes.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblNumberOfLanes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNumberOfLanes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblNumberOfLanes.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblNumberOfLanes.Location = New System.Drawing.Point(15, 325)
        Me.lblNumberOfLanes.Name = "lblNumberOfLanes"
        Me.lblNumberOfLanes.Size = New System.Drawing.Size(225, 41)
        Me.lblNumberOfLanes.TabIndex = 215
        Me.lblNumberOfLanes.Text = "Number of Lanes"
        '
        'lblNumberLanesValue
        '
        Me.lblNumberLanesValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNumberLanesValue.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblNumberLanesValue.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblNumberLanesValue.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblNumberLanesValue.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNumberLanesValue.Appearance.Options.UseBorderColor = True
        Me.lblNumberLanesValue.Appearance.Options.UseFont = True
        Me.lblNumberLanesValue.Appearance.Options.UseForeColor = True
        Me.lblNumberLanesValue.Appearance.Options.UseImageAlign = True
        Me.lblNumberLanesValue.Appearance.Options.UseTextOptions = True
        Me.lblNumberLanesValue.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblNumberLanesValue.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNumberLanesValue.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblNumberLanesValue.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblNumberLanesValue.Location = New System.Drawing.Point(224, 325)
        Me.lblNumberLanesValue.Name = "lblNumberLanesValue"
        Me.lblNumberLanesValue.Size = New System.Drawing.Size(55, 41)
        Me.lblNumberLanesValue.TabIndex = 216
        Me.lblNumberLanesValue.Text = "32"
        '
        'lblSqueegeeWipeON
        '
        Me.lblSqueegeeWipeON.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSqueegeeWipeON.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblSqueegeeWipeON.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblSqueegeeWipeON.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblSqueegeeWipeON.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSqueegeeWipeON.Appearance.Options.UseBorderColor = True
        Me.lblSqueegeeWipeON.Appearance.Options.UseFont = True
        Me.lblSqueegeeWipeON.Appearance.Options.UseForeColor = True
        Me.lblSqueegeeWipeON.Appearance.Options.UseImageAlign = True
        Me.lblSqueegeeWipeON.Appearance.Options.UseTextOptions = True
        Me.lblSqueegeeWipeON.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblSqueegeeWipeON.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSqueegeeWipeON.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblSqueegeeWipeON.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblSqueegeeWipeON.Location = New System.Drawing.Point(15, 389)
        Me.lblSqueegeeWipeON.Name = "lblSqueegeeWipeON"
        Me.lblSqueegeeWipeON.Size = New System.Drawing.Size(264, 41)
        Me.lblSqueegeeWipeON.TabIndex = 217
        Me.lblSqueegeeWipeON.Text = "Squeegee Wipe ON"
        '
        'lblIONQuickStartOFF
        '
        Me.lblIONQuickStartOFF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblIONQuickStartOFF.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblIONQuickStartOFF.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblIONQuickStartOFF.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblIONQuickStartOFF.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblIONQuickStartOFF.Appearance.Options.UseBorderColor = True
        Me.lblIONQuickStartOFF.Appearance.Options.UseFont = True
        Me.lblIONQuickStartOFF.Appearance.Options.UseForeColor = True
        Me.lblIONQuickStartOFF.Appearance.Options.UseImageAlign = True
        Me.lblIONQuickStartOFF.Appearance.Options.UseTextOptions = True
        Me.lblIONQuickStartOFF.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblIONQuickStartOFF.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblIONQuickStartOFF.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblIONQuickStartOFF.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblIONQuickStartOFF.Location = New System.Drawing.Point(15, 452)
        Me.lblIONQuickStartOFF.Name = "lblIONQuickStartOFF"
        Me.lblIONQuickStartOFF.Size = New System.Drawing.Size(264, 41)
        Me.lblIONQuickStartOFF.TabIndex = 218
        Me.lblIONQuickStartOFF.Text = "ION Quick Start OFF"
        '
        'lblMoonWalkSetup
        '
        Me.lblMoonWalkSetup.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMoonWalkSetup.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblMoonWalkSetup.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblMoonWalkSetup.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblMoonWalkSetup.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMoonWalkSetup.Appearance.Options.UseBorderColor = True
        Me.lblMoonWalkSetup.Appearance.Options.UseFont = True
        Me.lblMoonWalkSetup.Appearance.Options.UseForeColor = True
        Me.lblMoonWalkSetup.Appearance.Options.UseImageAlign = True
        Me.lblMoonWalkSetup.Appearance.Options.UseTextOptions = True
        Me.lblMoonWalkSetup.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblMoonWalkSetup.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMoonWalkSetup.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblMoonWalkSetup.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblMoonWalkSetup.Location = New System.Drawing.Point(283, 132)
        Me.lblMoonWalkSetup.Name = "lblMoonWalkSetup"
        Me.lblMoonWalkSetup.Size = New System.Drawing.Size(279, 42)
        Me.lblMoonWalkSetup.TabIndex = 219
        Me.lblMoonWalkSetup.Text = "Moon Walk Setup"
        '
        'lblAutoBurnOFF
        '
        Me.lblAutoBurnOFF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAutoBurnOFF.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblAutoBurnOFF.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblAutoBurnOFF.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblAutoBurnOFF.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAutoBurnOFF.Appearance.Options.UseBorderColor = True
        Me.lblAutoBurnOFF.Appearance.Options.UseFont = True
        Me.lblAutoBurnOFF.Appearance.Options.UseForeColor = True
        Me.lblAutoBurnOFF.Appearance.Options.UseImageAlign = True
        Me.lblAutoBurnOFF.Appearance.Options.UseTextOptions = True
        Me.lblAutoBurnOFF.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblAutoBurnOFF.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAutoBurnOFF.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblAutoBurnOFF.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblAutoBurnOFF.Location = New System.Drawing.Point(283, 195)
        Me.lblAutoBurnOFF.Name = "lblAutoBurnOFF"
        Me.lblAutoBurnOFF.Size = New System.Drawing.Size(279, 41)
        Me.lblAutoBurnOFF.TabIndex = 220
        Me.lblAutoBurnOFF.Text = "Auto Burn OFF"
        '
        'lblVacuumDisabledOnTheApproach
        '
        Me.lblVacuumDisabledOnTheApproach.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblVacuumDisabledOnTheApproach.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblVacuumDisabledOnTheApproach.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblVacuumDisabledOnTheApproach.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblVacuumDisabledOnTheApproach.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblVacuumDisabledOnTheApproach.Appearance.Options.UseBorderColor = True
        Me.lblVacuumDisabledOnTheApproach.Appearance.Options.UseFont = True
        Me.lblVacuumDisabledOnTheApproach.Appearance.Options.UseForeColor = True
        Me.lblVacuumDisabledOnTheApproach.Appearance.Options.UseImageAlign = True
        Me.lblVacuumDisabledOnTheApproach.Appearance.Options.UseTextOptions = True
        Me.lblVacuumDisabledOnTheApproach.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblVacuumDisabledOnTheApproach.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lblVacuumDisabledOnTheApproach.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblVacuumDisabledOnTheApproach.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblVacuumDisabledOnTheApproach.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblVacuumDisabledOnTheApproach.Location = New System.Drawing.Point(283, 257)
        Me.lblVacuumDisabledOnTheApproach.Name = "lblVacuumDisabledOnTheApproach"
        Me.lblVacuumDisabledOnTheApproach.Size = New System.Drawing.Size(279, 81)
        Me.lblVacuumDisabledOnTheApproach.TabIndex = 221
        Me.lblVacuumDisabledOnTheApproach.Text = "Vacuum Disabled On  Approach"
        '
        'lblApproachBuzzerON
        '
        Me.lblApproachBuzzerON.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblApproachBuzzerON.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblApproachBuzzerON.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblApproachBuzzerON.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblApproachBuzzerON.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblApproachBuzzerON.Appearance.Options.UseBorderColor = True
        Me.lblApproachBuzzerON.Appearance.Options.UseFont = True
        Me.lblApproachBuzzerON.Appearance.Options.UseForeColor = True
        Me.lblApproachBuzzerON.Appearance.Options.UseImageAlign = True
        Me.lblApproachBuzzerON.Appearance.Options.UseTextOptions = True
        Me.lblApproachBuzzerON.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblApproachBuzzerON.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblApproachBuzzerON.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblApproachBuzzerON.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblApproachBuzzerON.Location = New System.Drawing.Point(283, 359)
        Me.lblApproachBuzzerON.Name = "lblApproachBuzzerON"
        Me.lblApproachBuzzerON.Size = New System.Drawing.Size(279, 41)
        Me.lblApproachBuzzerON.TabIndex = 222
        Me.lblApproachBuzzerON.Text = "Approach Buzzer ON"
        '
        'lblSystemMenuEnabled
        '
        Me.lblSystemMenuEnabled.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSystemMenuEnabled.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblSystemMenuEnabled.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblSystemMenuEnabled.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblSystemMenuEnabled.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSystemMenuEnabled.Appearance.Options.UseBorderColor = True
        Me.lblSystemMenuEnabled.Appearance.Options.UseFont = True
        Me.lblSystemMenuEnabled.Appearance.Options.UseForeColor = True
        Me.lblSystemMenuEnabled.Appearance.Options.UseImageAlign = True
        Me.lblSystemMenuEnabled.Appearance.Options.UseTextOptions = True
        Me.lblSystemMenuEnabled.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblSystemMenuEnabled.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblSystemMenuEnabled.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblSystemMenuEnabled.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblSystemMenuEnabled.Location = New System.Drawing.Point(215, 662)
        Me.lblSystemMenuEnabled.Name = "lblSystemMenuEnabled"
        Me.lblSystemMenuEnabled.Size = New System.Drawing.Size(264, 45)
        Me.lblSystemMenuEnabled.TabIndex = 223
        Me.lblSystemMenuEnabled.Text = "System Menu Enabled"
        Me.lblSystemMenuEnabled.Visible = False
        '
        'PopLanes
        '
        Me.PopLanes.BackColor = System.Drawing.Color.Black
        Me.PopLanes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PopLanes.Controls.Add(Me.btnPlus10)
        Me.PopLanes.Controls.Add(Me.btnPlus1)
        Me.PopLanes.Controls.Add(Me.btnMinus10)
        Me.PopLanes.Controls.Add(Me.btnMinus1)
        Me.PopLanes.Controls.Add(Me.lblReadClose)
        Me.PopLanes.Controls.Add(Me.lblReadWrite)
        Me.PopLanes.Location = New System.Drawing.Point(428, 28)
        Me.PopLanes.Name = "PopLanes"
        Me.PopLanes.Size = New System.Drawing.Size(334, 91)
        Me.PopLanes.TabIndex = 224
        Me.PopLanes.Visible = False
        '
        'btnPlus10
        '
        Me.btnPlus10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.btnPlus10.Location = New System.Drawing.Point(248, 32)
        Me.btnPlus10.Name = "btnPlus10"
        Me.btnPlus10.Size = New System.Drawing.Size(69, 45)
        Me.btnPlus10.TabIndex = 183
        Me.btnPlus10.Text = "+10"
        '
        'btnPlus1
        '
        Me.btnPlus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.btnPlus1.Location = New System.Drawing.Point(176, 32)
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.Size = New System.Drawing.Size(69, 45)
        Me.btnPlus1.TabIndex = 182
        Me.btnPlus1.Text = "+1"
        '
        'btnMinus10
        '
        Me.btnMinus10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.btnMinus10.Location = New System.Drawing.Point(86, 32)
        Me.btnMinus10.Name = "btnMinus10"
        Me.btnMinus10.Size = New System.Drawing.Size(69, 45)
        Me.btnMinus10.TabIndex = 181
        Me.btnMinus10.Text = "-10"
        '
        'btnMinus1
        '
        Me.btnMinus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.btnMinus1.Location = New System.Drawing.Point(14, 32)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(69, 45)
        Me.btnMinus1.TabIndex = 180
        Me.btnMinus1.Text = "-1"
        '
        'lblReadClose
        '
        Me.lblReadClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblReadClose.AutoSize = True
        Me.lblReadClose.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReadClose.ForeColor = System.Drawing.Color.White
        Me.lblReadClose.Location = New System.Drawing.Point(313, 3)
        Me.lblReadClose.Name = "lblReadClose"
        Me.lblReadClose.Size = New System.Drawing.Size(16, 17)
        Me.lblReadClose.TabIndex = 179
        Me.lblReadClose.Text = "X"
        '
        'lblReadWrite
        '
        Me.lblReadWrite.BackColor = System.Drawing.Color.Black
        Me.lblReadWrite.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblReadWrite.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReadWrite.ForeColor = System.Drawing.Color.White
        Me.lblReadWrite.Location = New System.Drawing.Point(0, 0)
        Me.lblReadWrite.Name = "lblReadWrite"
        Me.lblReadWrite.Size = New System.Drawing.Size(332, 21)
        Me.lblReadWrite.TabIndex = 175
        Me.lblReadWrite.Text = "Set Number of Lanes"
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
        Me.Header.GoToPage = "TOOLS"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HeaderForeColor = System.Drawing.Color.White
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 41)
        Me.Header.TabIndex = 0
        Me.Header.Title = "MACHINE SETUP"
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.lblProgramVersion)
        Me.C1Sizer1.Controls.Add(Me.PopLanes)
        Me.C1Sizer1.Controls.Add(Me.Tab)
        Me.C1Sizer1.Controls.Add(Me.lblSystemMenuEnabled)
        Me.C1Sizer1.Controls.Add(Me.btnHelpBack)
        Me.C1Sizer1.Controls.Add(Me.lblApproachBuzzerON)
        Me.C1Sizer1.Controls.Add(Me.btnHelpNext)
        Me.C1Sizer1.Controls.Add(Me.lblVacuumDisabledOnTheApproach)
        Me.C1Sizer1.Controls.Add(Me.lblSwitchMachines)
        Me.C1Sizer1.Controls.Add(Me.lblAutoBurnOFF)
        Me.C1Sizer1.Controls.Add(Me.lblPasswordStart)
        Me.C1Sizer1.Controls.Add(Me.lblMoonWalkSetup)
        Me.C1Sizer1.Controls.Add(Me.lblChangePasswords)
        Me.C1Sizer1.Controls.Add(Me.lblIONQuickStartOFF)
        Me.C1Sizer1.Controls.Add(Me.lblNumberOfLanes)
        Me.C1Sizer1.Controls.Add(Me.lblSqueegeeWipeON)
        Me.C1Sizer1.Controls.Add(Me.lblNumberLanesValue)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 225
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pMachineSetup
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
        Me.Name = "pMachineSetup"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        Me.Help1.ResumeLayout(False)
        Me.Help2.ResumeLayout(False)
        Me.Help3.ResumeLayout(False)
        Me.PopLanes.ResumeLayout(False)
        Me.PopLanes.PerformLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header As Header
    Friend WithEvents lblProgramVersion As System.Windows.Forms.Label
    Friend WithEvents btnHelpNext As JalveVex.Windows.Forms.Magnetic.Shape3DButton
    Friend WithEvents btnHelpBack As JalveVex.Windows.Forms.Magnetic.Shape3DButton
    Friend WithEvents Tab As C1.Win.C1Command.C1DockingTab
    Friend WithEvents Help1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp1 As System.Windows.Forms.Label
    Friend WithEvents Help2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp2 As System.Windows.Forms.Label
    Friend WithEvents Help3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp3 As System.Windows.Forms.Label
    Friend WithEvents lblSwitchMachines As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPasswordStart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblChangePasswords As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNumberOfLanes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblNumberLanesValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSqueegeeWipeON As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblIONQuickStartOFF As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblMoonWalkSetup As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAutoBurnOFF As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblVacuumDisabledOnTheApproach As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblApproachBuzzerON As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSystemMenuEnabled As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PopLanes As Syncfusion.Windows.Forms.PopupControlContainer
    Friend WithEvents btnPlus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblReadClose As System.Windows.Forms.Label
    Friend WithEvents lblReadWrite As System.Windows.Forms.Label
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer

End Class
