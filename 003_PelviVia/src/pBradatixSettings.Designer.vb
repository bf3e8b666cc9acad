<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pBradatixSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pBradatixSettings))
        Me.drpThoughtware = New System.Windows.Forms.ComboBox()
        Me.lblModel = New System.Windows.Forms.Label()
        Me.lblMachine = New System.Windows.Forms.Label()
        Me.PopPort = New Syncfusion.Windows.Forms.PopupControlContainer(Me.components)
        Me.lblClosePopPort = New System.Windows.Forms.Label()
        Me.lblCom = New System.Windows.Forms.Label()
        Me.btnCheckPort = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblCenterName = New System.Windows.Forms.Label()
        Me.txtCenter = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnWalker = New DevExpress.XtraEditors.LabelControl()
        Me.btnION = New DevExpress.XtraEditors.LabelControl()
        Me.btnSetPort = New DevExpress.XtraEditors.LabelControl()
        Me.btnWriteCenterName = New DevExpress.XtraEditors.LabelControl()
        Me.gbCleanerUpgrade = New System.Windows.Forms.GroupBox()
        Me.lblCleanerRatio = New System.Windows.Forms.Label()
        Me.btnDefaultRatio = New DevExpress.XtraEditors.LabelControl()
        Me.rdCleanerUpgradeNo = New System.Windows.Forms.RadioButton()
        Me.rdCleanerUpgradeYes = New System.Windows.Forms.RadioButton()
        Me.gbVariableBuff = New System.Windows.Forms.GroupBox()
        Me.rdVariableBuffNo = New System.Windows.Forms.RadioButton()
        Me.rdVariableBuffYes = New System.Windows.Forms.RadioButton()
        Me.chkUpdate = New System.Windows.Forms.CheckBox()
        Me.lblTankA = New System.Windows.Forms.Label()
        Me.txtTankA = New System.Windows.Forms.TextBox()
        Me.txtTankB = New System.Windows.Forms.TextBox()
        Me.lblTankB = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.gbShowCleanerData = New System.Windows.Forms.GroupBox()
        Me.rdShowCleanerDataNo = New System.Windows.Forms.RadioButton()
        Me.rdShowCleanerDataYes = New System.Windows.Forms.RadioButton()
        Me.btnSetLanes = New DevExpress.XtraEditors.LabelControl()
        Me.lblBufferSpeed1 = New System.Windows.Forms.Label()
        Me.btnSetBufferSpeeds = New DevExpress.XtraEditors.LabelControl()
        Me.lblBufferSpeed2 = New System.Windows.Forms.Label()
        Me.lblBufferSpeed4 = New System.Windows.Forms.Label()
        Me.lblBufferSpeed3 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblThoughtware = New System.Windows.Forms.Label()
        Me.lblDefaultMicrolitersValue = New System.Windows.Forms.Label()
        Me.btnDefaultMicroliters = New DevExpress.XtraEditors.LabelControl()
        Me.lblCommunicationPort = New System.Windows.Forms.Label()
        Me.Bluetooth = New System.Windows.Forms.PictureBox()
        Me.lblPortSetting = New System.Windows.Forms.Label()
        Me.btnConnectBlueHelp = New System.Windows.Forms.Button()
        Me.lblThoughtwareAlert = New System.Windows.Forms.Label()
        Me.btnSetIP = New DevExpress.XtraEditors.LabelControl()
        Me.chkHideOverheadLines = New System.Windows.Forms.CheckBox()
        Me.lblLanes = New System.Windows.Forms.Label()
        Me.Header = New PelviVia.Header()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.PopPort.SuspendLayout()
        Me.gbCleanerUpgrade.SuspendLayout()
        Me.gbVariableBuff.SuspendLayout()
        Me.gbShowCleanerData.SuspendLayout()
        CType(Me.Bluetooth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'drpThoughtware
        '
        Me.drpThoughtware.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.drpThoughtware.BackColor = System.Drawing.Color.Black
        Me.drpThoughtware.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.drpThoughtware.ForeColor = System.Drawing.Color.White
        Me.drpThoughtware.FormattingEnabled = True
        Me.drpThoughtware.Location = New System.Drawing.Point(394, 233)
        Me.drpThoughtware.MaxDropDownItems = 20
        Me.drpThoughtware.Name = "drpThoughtware"
        Me.drpThoughtware.Size = New System.Drawing.Size(213, 29)
        Me.drpThoughtware.TabIndex = 3
        '
        'lblModel
        '
        Me.lblModel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblModel.BackColor = System.Drawing.Color.Transparent
        Me.lblModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.lblModel.ForeColor = System.Drawing.Color.White
        Me.lblModel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblModel.Location = New System.Drawing.Point(441, 8)
        Me.lblModel.Margin = New System.Windows.Forms.Padding(0)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(302, 4)
        Me.lblModel.TabIndex = 54
        Me.lblModel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMachine
        '
        Me.lblMachine.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMachine.BackColor = System.Drawing.Color.Transparent
        Me.lblMachine.Font = New System.Drawing.Font("Segoe UI Semibold", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMachine.ForeColor = System.Drawing.Color.White
        Me.lblMachine.Location = New System.Drawing.Point(656, 4)
        Me.lblMachine.Name = "lblMachine"
        Me.lblMachine.Size = New System.Drawing.Size(364, 0)
        Me.lblMachine.TabIndex = 55
        Me.lblMachine.Text = "Label1"
        Me.lblMachine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PopPort
        '
        Me.PopPort.BackColor = System.Drawing.Color.Black
        Me.PopPort.Controls.Add(Me.lblClosePopPort)
        Me.PopPort.Controls.Add(Me.lblCom)
        Me.PopPort.Controls.Add(Me.btnCheckPort)
        Me.PopPort.Controls.Add(Me.btnPlus10)
        Me.PopPort.Controls.Add(Me.btnPlus1)
        Me.PopPort.Controls.Add(Me.btnMinus10)
        Me.PopPort.Controls.Add(Me.btnMinus1)
        Me.PopPort.Location = New System.Drawing.Point(39, 345)
        Me.PopPort.Name = "PopPort"
        Me.PopPort.Size = New System.Drawing.Size(327, 170)
        Me.PopPort.TabIndex = 57
        Me.PopPort.Visible = False
        '
        'lblClosePopPort
        '
        Me.lblClosePopPort.AutoSize = True
        Me.lblClosePopPort.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClosePopPort.ForeColor = System.Drawing.Color.White
        Me.lblClosePopPort.Location = New System.Drawing.Point(307, 0)
        Me.lblClosePopPort.Name = "lblClosePopPort"
        Me.lblClosePopPort.Size = New System.Drawing.Size(16, 17)
        Me.lblClosePopPort.TabIndex = 190
        Me.lblClosePopPort.Text = "X"
        '
        'lblCom
        '
        Me.lblCom.BackColor = System.Drawing.Color.Transparent
        Me.lblCom.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCom.ForeColor = System.Drawing.Color.White
        Me.lblCom.Location = New System.Drawing.Point(109, 9)
        Me.lblCom.Name = "lblCom"
        Me.lblCom.Size = New System.Drawing.Size(144, 47)
        Me.lblCom.TabIndex = 189
        Me.lblCom.Text = "1"
        Me.lblCom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCheckPort
        '
        Me.btnCheckPort.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCheckPort.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckPort.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnCheckPort.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCheckPort.Appearance.Options.UseFont = True
        Me.btnCheckPort.Appearance.Options.UseForeColor = True
        Me.btnCheckPort.Appearance.Options.UseImageAlign = True
        Me.btnCheckPort.Appearance.Options.UseTextOptions = True
        Me.btnCheckPort.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnCheckPort.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnCheckPort.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnCheckPort.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnCheckPort.Location = New System.Drawing.Point(56, 114)
        Me.btnCheckPort.Name = "btnCheckPort"
        Me.btnCheckPort.Size = New System.Drawing.Size(208, 45)
        Me.btnCheckPort.TabIndex = 188
        Me.btnCheckPort.Text = "Check Com Port"
        '
        'btnPlus10
        '
        Me.btnPlus10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus10.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus10.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus10.Appearance.Options.UseFont = True
        Me.btnPlus10.Appearance.Options.UseForeColor = True
        Me.btnPlus10.Appearance.Options.UseImageAlign = True
        Me.btnPlus10.Appearance.Options.UseTextOptions = True
        Me.btnPlus10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPlus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus10.Location = New System.Drawing.Point(246, 63)
        Me.btnPlus10.Name = "btnPlus10"
        Me.btnPlus10.Size = New System.Drawing.Size(69, 45)
        Me.btnPlus10.TabIndex = 187
        Me.btnPlus10.Text = "+10"
        '
        'btnPlus1
        '
        Me.btnPlus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus1.Appearance.Options.UseFont = True
        Me.btnPlus1.Appearance.Options.UseForeColor = True
        Me.btnPlus1.Appearance.Options.UseImageAlign = True
        Me.btnPlus1.Appearance.Options.UseTextOptions = True
        Me.btnPlus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPlus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus1.Location = New System.Drawing.Point(174, 63)
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.Size = New System.Drawing.Size(69, 45)
        Me.btnPlus1.TabIndex = 186
        Me.btnPlus1.Text = "+1"
        '
        'btnMinus10
        '
        Me.btnMinus10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus10.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus10.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus10.Appearance.Options.UseFont = True
        Me.btnMinus10.Appearance.Options.UseForeColor = True
        Me.btnMinus10.Appearance.Options.UseImageAlign = True
        Me.btnMinus10.Appearance.Options.UseTextOptions = True
        Me.btnMinus10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnMinus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus10.Location = New System.Drawing.Point(84, 63)
        Me.btnMinus10.Name = "btnMinus10"
        Me.btnMinus10.Size = New System.Drawing.Size(69, 45)
        Me.btnMinus10.TabIndex = 185
        Me.btnMinus10.Text = "-10"
        '
        'btnMinus1
        '
        Me.btnMinus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus1.Appearance.Options.UseFont = True
        Me.btnMinus1.Appearance.Options.UseForeColor = True
        Me.btnMinus1.Appearance.Options.UseImageAlign = True
        Me.btnMinus1.Appearance.Options.UseTextOptions = True
        Me.btnMinus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnMinus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus1.Location = New System.Drawing.Point(12, 63)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(69, 45)
        Me.btnMinus1.TabIndex = 184
        Me.btnMinus1.Text = "-1"
        '
        'lblCenterName
        '
        Me.lblCenterName.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCenterName.BackColor = System.Drawing.Color.Transparent
        Me.lblCenterName.Font = New System.Drawing.Font("Segoe UI Semibold", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCenterName.ForeColor = System.Drawing.Color.White
        Me.lblCenterName.Location = New System.Drawing.Point(747, 491)
        Me.lblCenterName.Name = "lblCenterName"
        Me.lblCenterName.Size = New System.Drawing.Size(77, 62)
        Me.lblCenterName.TabIndex = 58
        Me.lblCenterName.Text = "Label1"
        Me.lblCenterName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCenterName.Visible = False
        '
        'txtCenter
        '
        Me.txtCenter.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtCenter.Font = New System.Drawing.Font("Segoe UI", 20.0!)
        Me.txtCenter.Location = New System.Drawing.Point(747, 530)
        Me.txtCenter.Name = "txtCenter"
        Me.txtCenter.Size = New System.Drawing.Size(59, 43)
        Me.txtCenter.TabIndex = 59
        Me.txtCenter.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(747, 530)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 23)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Center Name"
        Me.Label1.Visible = False
        '
        'btnWalker
        '
        Me.btnWalker.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnWalker.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnWalker.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWalker.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnWalker.Appearance.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnWalker.Appearance.Options.UseBorderColor = True
        Me.btnWalker.Appearance.Options.UseFont = True
        Me.btnWalker.Appearance.Options.UseForeColor = True
        Me.btnWalker.Appearance.Options.UseImageAlign = True
        Me.btnWalker.Appearance.Options.UseTextOptions = True
        Me.btnWalker.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnWalker.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnWalker.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnWalker.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnWalker.Location = New System.Drawing.Point(394, 12)
        Me.btnWalker.Name = "btnWalker"
        Me.btnWalker.Size = New System.Drawing.Size(213, 59)
        Me.btnWalker.TabIndex = 62
        Me.btnWalker.Text = "Flex Walker"
        '
        'btnION
        '
        Me.btnION.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnION.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnION.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnION.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnION.Appearance.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnION.Appearance.Options.UseBorderColor = True
        Me.btnION.Appearance.Options.UseFont = True
        Me.btnION.Appearance.Options.UseForeColor = True
        Me.btnION.Appearance.Options.UseImageAlign = True
        Me.btnION.Appearance.Options.UseTextOptions = True
        Me.btnION.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnION.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnION.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnION.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnION.Location = New System.Drawing.Point(611, 12)
        Me.btnION.Name = "btnION"
        Me.btnION.Size = New System.Drawing.Size(213, 59)
        Me.btnION.TabIndex = 63
        Me.btnION.Text = "Flex"
        '
        'btnSetPort
        '
        Me.btnSetPort.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSetPort.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnSetPort.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetPort.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSetPort.Appearance.Options.UseBorderColor = True
        Me.btnSetPort.Appearance.Options.UseFont = True
        Me.btnSetPort.Appearance.Options.UseForeColor = True
        Me.btnSetPort.Appearance.Options.UseTextOptions = True
        Me.btnSetPort.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSetPort.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSetPort.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnSetPort.Location = New System.Drawing.Point(611, 103)
        Me.btnSetPort.Name = "btnSetPort"
        Me.btnSetPort.Size = New System.Drawing.Size(213, 44)
        Me.btnSetPort.TabIndex = 64
        Me.btnSetPort.Text = "Set Com  Port"
        '
        'btnWriteCenterName
        '
        Me.btnWriteCenterName.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnWriteCenterName.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnWriteCenterName.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWriteCenterName.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnWriteCenterName.Appearance.Options.UseBorderColor = True
        Me.btnWriteCenterName.Appearance.Options.UseFont = True
        Me.btnWriteCenterName.Appearance.Options.UseForeColor = True
        Me.btnWriteCenterName.Appearance.Options.UseTextOptions = True
        Me.btnWriteCenterName.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnWriteCenterName.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnWriteCenterName.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnWriteCenterName.Location = New System.Drawing.Point(747, 519)
        Me.btnWriteCenterName.Name = "btnWriteCenterName"
        Me.btnWriteCenterName.Size = New System.Drawing.Size(59, 34)
        Me.btnWriteCenterName.TabIndex = 65
        Me.btnWriteCenterName.Text = "Write Center Name To Lane Machine"
        Me.btnWriteCenterName.Visible = False
        '
        'gbCleanerUpgrade
        '
        Me.gbCleanerUpgrade.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.gbCleanerUpgrade.BackColor = System.Drawing.Color.Transparent
        Me.gbCleanerUpgrade.Controls.Add(Me.lblCleanerRatio)
        Me.gbCleanerUpgrade.Controls.Add(Me.btnDefaultRatio)
        Me.gbCleanerUpgrade.Controls.Add(Me.rdCleanerUpgradeNo)
        Me.gbCleanerUpgrade.Controls.Add(Me.rdCleanerUpgradeYes)
        Me.gbCleanerUpgrade.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCleanerUpgrade.ForeColor = System.Drawing.Color.White
        Me.gbCleanerUpgrade.Location = New System.Drawing.Point(394, 295)
        Me.gbCleanerUpgrade.Name = "gbCleanerUpgrade"
        Me.gbCleanerUpgrade.Size = New System.Drawing.Size(204, 120)
        Me.gbCleanerUpgrade.TabIndex = 66
        Me.gbCleanerUpgrade.TabStop = False
        Me.gbCleanerUpgrade.Text = "Cleaner Upgrade"
        '
        'lblCleanerRatio
        '
        Me.lblCleanerRatio.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCleanerRatio.BackColor = System.Drawing.Color.Transparent
        Me.lblCleanerRatio.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCleanerRatio.ForeColor = System.Drawing.Color.White
        Me.lblCleanerRatio.Location = New System.Drawing.Point(149, 65)
        Me.lblCleanerRatio.Name = "lblCleanerRatio"
        Me.lblCleanerRatio.Size = New System.Drawing.Size(46, 40)
        Me.lblCleanerRatio.TabIndex = 86
        Me.lblCleanerRatio.Text = "40"
        Me.lblCleanerRatio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDefaultRatio
        '
        Me.btnDefaultRatio.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDefaultRatio.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnDefaultRatio.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDefaultRatio.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnDefaultRatio.Appearance.Options.UseBorderColor = True
        Me.btnDefaultRatio.Appearance.Options.UseFont = True
        Me.btnDefaultRatio.Appearance.Options.UseForeColor = True
        Me.btnDefaultRatio.Appearance.Options.UseTextOptions = True
        Me.btnDefaultRatio.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnDefaultRatio.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnDefaultRatio.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnDefaultRatio.Location = New System.Drawing.Point(7, 65)
        Me.btnDefaultRatio.Name = "btnDefaultRatio"
        Me.btnDefaultRatio.Size = New System.Drawing.Size(130, 40)
        Me.btnDefaultRatio.TabIndex = 85
        Me.btnDefaultRatio.Text = "Set Default Ratio"
        '
        'rdCleanerUpgradeNo
        '
        Me.rdCleanerUpgradeNo.AutoSize = True
        Me.rdCleanerUpgradeNo.Location = New System.Drawing.Point(108, 32)
        Me.rdCleanerUpgradeNo.Name = "rdCleanerUpgradeNo"
        Me.rdCleanerUpgradeNo.Size = New System.Drawing.Size(52, 25)
        Me.rdCleanerUpgradeNo.TabIndex = 1
        Me.rdCleanerUpgradeNo.TabStop = True
        Me.rdCleanerUpgradeNo.Text = "NO"
        Me.rdCleanerUpgradeNo.UseVisualStyleBackColor = True
        '
        'rdCleanerUpgradeYes
        '
        Me.rdCleanerUpgradeYes.AutoSize = True
        Me.rdCleanerUpgradeYes.Location = New System.Drawing.Point(34, 32)
        Me.rdCleanerUpgradeYes.Name = "rdCleanerUpgradeYes"
        Me.rdCleanerUpgradeYes.Size = New System.Drawing.Size(54, 25)
        Me.rdCleanerUpgradeYes.TabIndex = 0
        Me.rdCleanerUpgradeYes.TabStop = True
        Me.rdCleanerUpgradeYes.Text = "YES"
        Me.rdCleanerUpgradeYes.UseVisualStyleBackColor = True
        '
        'gbVariableBuff
        '
        Me.gbVariableBuff.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.gbVariableBuff.BackColor = System.Drawing.Color.Transparent
        Me.gbVariableBuff.Controls.Add(Me.rdVariableBuffNo)
        Me.gbVariableBuff.Controls.Add(Me.rdVariableBuffYes)
        Me.gbVariableBuff.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbVariableBuff.ForeColor = System.Drawing.Color.White
        Me.gbVariableBuff.Location = New System.Drawing.Point(394, 419)
        Me.gbVariableBuff.Name = "gbVariableBuff"
        Me.gbVariableBuff.Size = New System.Drawing.Size(204, 68)
        Me.gbVariableBuff.TabIndex = 67
        Me.gbVariableBuff.TabStop = False
        Me.gbVariableBuff.Text = "Variable Buff"
        '
        'rdVariableBuffNo
        '
        Me.rdVariableBuffNo.AutoSize = True
        Me.rdVariableBuffNo.Location = New System.Drawing.Point(108, 32)
        Me.rdVariableBuffNo.Name = "rdVariableBuffNo"
        Me.rdVariableBuffNo.Size = New System.Drawing.Size(52, 25)
        Me.rdVariableBuffNo.TabIndex = 1
        Me.rdVariableBuffNo.TabStop = True
        Me.rdVariableBuffNo.Text = "NO"
        Me.rdVariableBuffNo.UseVisualStyleBackColor = True
        '
        'rdVariableBuffYes
        '
        Me.rdVariableBuffYes.AutoSize = True
        Me.rdVariableBuffYes.Location = New System.Drawing.Point(34, 32)
        Me.rdVariableBuffYes.Name = "rdVariableBuffYes"
        Me.rdVariableBuffYes.Size = New System.Drawing.Size(54, 25)
        Me.rdVariableBuffYes.TabIndex = 0
        Me.rdVariableBuffYes.TabStop = True
        Me.rdVariableBuffYes.Text = "YES"
        Me.rdVariableBuffYes.UseVisualStyleBackColor = True
        '
        'chkUpdate
        '
        Me.chkUpdate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkUpdate.AutoSize = True
        Me.chkUpdate.BackColor = System.Drawing.Color.Transparent
        Me.chkUpdate.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUpdate.ForeColor = System.Drawing.Color.White
        Me.chkUpdate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkUpdate.Location = New System.Drawing.Point(387, 641)
        Me.chkUpdate.Name = "chkUpdate"
        Me.chkUpdate.Size = New System.Drawing.Size(278, 25)
        Me.chkUpdate.TabIndex = 68
        Me.chkUpdate.Text = "Check For BRADATIX Update On Opening"
        Me.chkUpdate.UseVisualStyleBackColor = False
        '
        'lblTankA
        '
        Me.lblTankA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTankA.BackColor = System.Drawing.Color.Transparent
        Me.lblTankA.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTankA.ForeColor = System.Drawing.Color.White
        Me.lblTankA.Location = New System.Drawing.Point(370, 557)
        Me.lblTankA.Name = "lblTankA"
        Me.lblTankA.Size = New System.Drawing.Size(141, 40)
        Me.lblTankA.TabIndex = 69
        Me.lblTankA.Text = "Tank A"
        Me.lblTankA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTankA
        '
        Me.txtTankA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtTankA.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTankA.Location = New System.Drawing.Point(370, 601)
        Me.txtTankA.Name = "txtTankA"
        Me.txtTankA.Size = New System.Drawing.Size(141, 29)
        Me.txtTankA.TabIndex = 70
        '
        'txtTankB
        '
        Me.txtTankB.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtTankB.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTankB.Location = New System.Drawing.Point(543, 601)
        Me.txtTankB.Name = "txtTankB"
        Me.txtTankB.Size = New System.Drawing.Size(148, 29)
        Me.txtTankB.TabIndex = 72
        '
        'lblTankB
        '
        Me.lblTankB.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTankB.BackColor = System.Drawing.Color.Transparent
        Me.lblTankB.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTankB.ForeColor = System.Drawing.Color.White
        Me.lblTankB.Location = New System.Drawing.Point(543, 557)
        Me.lblTankB.Name = "lblTankB"
        Me.lblTankB.Size = New System.Drawing.Size(148, 40)
        Me.lblTankB.TabIndex = 71
        Me.lblTankB.Text = "Tank B"
        Me.lblTankB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(195, 557)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 40)
        Me.Label2.TabIndex = 73
        Me.Label2.Text = "Default Conditioner"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gbShowCleanerData
        '
        Me.gbShowCleanerData.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.gbShowCleanerData.BackColor = System.Drawing.Color.Transparent
        Me.gbShowCleanerData.Controls.Add(Me.rdShowCleanerDataNo)
        Me.gbShowCleanerData.Controls.Add(Me.rdShowCleanerDataYes)
        Me.gbShowCleanerData.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbShowCleanerData.ForeColor = System.Drawing.Color.White
        Me.gbShowCleanerData.Location = New System.Drawing.Point(394, 491)
        Me.gbShowCleanerData.Name = "gbShowCleanerData"
        Me.gbShowCleanerData.Size = New System.Drawing.Size(204, 62)
        Me.gbShowCleanerData.TabIndex = 67
        Me.gbShowCleanerData.TabStop = False
        Me.gbShowCleanerData.Text = "Show Cleaner Data"
        '
        'rdShowCleanerDataNo
        '
        Me.rdShowCleanerDataNo.AutoSize = True
        Me.rdShowCleanerDataNo.Location = New System.Drawing.Point(108, 32)
        Me.rdShowCleanerDataNo.Name = "rdShowCleanerDataNo"
        Me.rdShowCleanerDataNo.Size = New System.Drawing.Size(52, 25)
        Me.rdShowCleanerDataNo.TabIndex = 1
        Me.rdShowCleanerDataNo.Text = "NO"
        Me.rdShowCleanerDataNo.UseVisualStyleBackColor = True
        '
        'rdShowCleanerDataYes
        '
        Me.rdShowCleanerDataYes.AutoSize = True
        Me.rdShowCleanerDataYes.Location = New System.Drawing.Point(34, 32)
        Me.rdShowCleanerDataYes.Name = "rdShowCleanerDataYes"
        Me.rdShowCleanerDataYes.Size = New System.Drawing.Size(54, 25)
        Me.rdShowCleanerDataYes.TabIndex = 0
        Me.rdShowCleanerDataYes.Text = "YES"
        Me.rdShowCleanerDataYes.UseVisualStyleBackColor = True
        '
        'btnSetLanes
        '
        Me.btnSetLanes.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSetLanes.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnSetLanes.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetLanes.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSetLanes.Appearance.Options.UseBorderColor = True
        Me.btnSetLanes.Appearance.Options.UseFont = True
        Me.btnSetLanes.Appearance.Options.UseForeColor = True
        Me.btnSetLanes.Appearance.Options.UseTextOptions = True
        Me.btnSetLanes.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSetLanes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSetLanes.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnSetLanes.Location = New System.Drawing.Point(394, 75)
        Me.btnSetLanes.Name = "btnSetLanes"
        Me.btnSetLanes.Size = New System.Drawing.Size(213, 24)
        Me.btnSetLanes.TabIndex = 75
        Me.btnSetLanes.Text = "Set Lanes"
        '
        'lblBufferSpeed1
        '
        Me.lblBufferSpeed1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBufferSpeed1.BackColor = System.Drawing.Color.Transparent
        Me.lblBufferSpeed1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBufferSpeed1.ForeColor = System.Drawing.Color.White
        Me.lblBufferSpeed1.Location = New System.Drawing.Point(624, 295)
        Me.lblBufferSpeed1.Name = "lblBufferSpeed1"
        Me.lblBufferSpeed1.Size = New System.Drawing.Size(266, 35)
        Me.lblBufferSpeed1.TabIndex = 76
        Me.lblBufferSpeed1.Text = "Buffer Speed 1"
        Me.lblBufferSpeed1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSetBufferSpeeds
        '
        Me.btnSetBufferSpeeds.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSetBufferSpeeds.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnSetBufferSpeeds.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetBufferSpeeds.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSetBufferSpeeds.Appearance.Options.UseBorderColor = True
        Me.btnSetBufferSpeeds.Appearance.Options.UseFont = True
        Me.btnSetBufferSpeeds.Appearance.Options.UseForeColor = True
        Me.btnSetBufferSpeeds.Appearance.Options.UseTextOptions = True
        Me.btnSetBufferSpeeds.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSetBufferSpeeds.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSetBufferSpeeds.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnSetBufferSpeeds.Location = New System.Drawing.Point(624, 251)
        Me.btnSetBufferSpeeds.Name = "btnSetBufferSpeeds"
        Me.btnSetBufferSpeeds.Size = New System.Drawing.Size(266, 32)
        Me.btnSetBufferSpeeds.TabIndex = 77
        Me.btnSetBufferSpeeds.Text = "Set Buffer Speeds"
        '
        'lblBufferSpeed2
        '
        Me.lblBufferSpeed2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBufferSpeed2.BackColor = System.Drawing.Color.Transparent
        Me.lblBufferSpeed2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBufferSpeed2.ForeColor = System.Drawing.Color.White
        Me.lblBufferSpeed2.Location = New System.Drawing.Point(624, 345)
        Me.lblBufferSpeed2.Name = "lblBufferSpeed2"
        Me.lblBufferSpeed2.Size = New System.Drawing.Size(266, 34)
        Me.lblBufferSpeed2.TabIndex = 78
        Me.lblBufferSpeed2.Text = "Buffer Speed 2"
        Me.lblBufferSpeed2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBufferSpeed4
        '
        Me.lblBufferSpeed4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBufferSpeed4.BackColor = System.Drawing.Color.Transparent
        Me.lblBufferSpeed4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBufferSpeed4.ForeColor = System.Drawing.Color.White
        Me.lblBufferSpeed4.Location = New System.Drawing.Point(624, 445)
        Me.lblBufferSpeed4.Name = "lblBufferSpeed4"
        Me.lblBufferSpeed4.Size = New System.Drawing.Size(266, 33)
        Me.lblBufferSpeed4.TabIndex = 80
        Me.lblBufferSpeed4.Text = "Buffer Speed 4"
        Me.lblBufferSpeed4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBufferSpeed3
        '
        Me.lblBufferSpeed3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBufferSpeed3.BackColor = System.Drawing.Color.Transparent
        Me.lblBufferSpeed3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBufferSpeed3.ForeColor = System.Drawing.Color.White
        Me.lblBufferSpeed3.Location = New System.Drawing.Point(624, 395)
        Me.lblBufferSpeed3.Name = "lblBufferSpeed3"
        Me.lblBufferSpeed3.Size = New System.Drawing.Size(266, 34)
        Me.lblBufferSpeed3.TabIndex = 79
        Me.lblBufferSpeed3.Text = "Buffer Speed 3"
        Me.lblBufferSpeed3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(195, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 59)
        Me.Label3.TabIndex = 81
        Me.Label3.Text = "Machine Type"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblThoughtware
        '
        Me.lblThoughtware.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblThoughtware.BackColor = System.Drawing.Color.Transparent
        Me.lblThoughtware.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThoughtware.ForeColor = System.Drawing.Color.White
        Me.lblThoughtware.Location = New System.Drawing.Point(267, 233)
        Me.lblThoughtware.Name = "lblThoughtware"
        Me.lblThoughtware.Size = New System.Drawing.Size(123, 32)
        Me.lblThoughtware.TabIndex = 82
        Me.lblThoughtware.Text = "Thoughtware"
        Me.lblThoughtware.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDefaultMicrolitersValue
        '
        Me.lblDefaultMicrolitersValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDefaultMicrolitersValue.BackColor = System.Drawing.Color.Transparent
        Me.lblDefaultMicrolitersValue.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefaultMicrolitersValue.ForeColor = System.Drawing.Color.White
        Me.lblDefaultMicrolitersValue.Location = New System.Drawing.Point(624, 151)
        Me.lblDefaultMicrolitersValue.Name = "lblDefaultMicrolitersValue"
        Me.lblDefaultMicrolitersValue.Size = New System.Drawing.Size(92, 42)
        Me.lblDefaultMicrolitersValue.TabIndex = 83
        Me.lblDefaultMicrolitersValue.Text = "40"
        Me.lblDefaultMicrolitersValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDefaultMicroliters
        '
        Me.btnDefaultMicroliters.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDefaultMicroliters.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnDefaultMicroliters.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDefaultMicroliters.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnDefaultMicroliters.Appearance.Options.UseBorderColor = True
        Me.btnDefaultMicroliters.Appearance.Options.UseFont = True
        Me.btnDefaultMicroliters.Appearance.Options.UseForeColor = True
        Me.btnDefaultMicroliters.Appearance.Options.UseTextOptions = True
        Me.btnDefaultMicroliters.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnDefaultMicroliters.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnDefaultMicroliters.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnDefaultMicroliters.Location = New System.Drawing.Point(394, 151)
        Me.btnDefaultMicroliters.Name = "btnDefaultMicroliters"
        Me.btnDefaultMicroliters.Size = New System.Drawing.Size(213, 42)
        Me.btnDefaultMicroliters.TabIndex = 84
        Me.btnDefaultMicroliters.Text = "Set Default Microliters"
        '
        'lblCommunicationPort
        '
        Me.lblCommunicationPort.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCommunicationPort.BackColor = System.Drawing.Color.Transparent
        Me.lblCommunicationPort.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommunicationPort.ForeColor = System.Drawing.Color.White
        Me.lblCommunicationPort.Location = New System.Drawing.Point(394, 103)
        Me.lblCommunicationPort.Name = "lblCommunicationPort"
        Me.lblCommunicationPort.Size = New System.Drawing.Size(213, 44)
        Me.lblCommunicationPort.TabIndex = 85
        Me.lblCommunicationPort.Text = "1"
        Me.lblCommunicationPort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Bluetooth
        '
        Me.Bluetooth.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Bluetooth.BackgroundImage = My.Resources.Resources.Bluetooth
        Me.Bluetooth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bluetooth.Location = New System.Drawing.Point(543, 669)
        Me.Bluetooth.Name = "Bluetooth"
        Me.Bluetooth.Size = New System.Drawing.Size(37, 43)
        Me.Bluetooth.TabIndex = 86
        Me.Bluetooth.TabStop = False
        Me.Bluetooth.Visible = False
        '
        'lblPortSetting
        '
        Me.lblPortSetting.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPortSetting.BackColor = System.Drawing.Color.Transparent
        Me.lblPortSetting.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPortSetting.ForeColor = System.Drawing.Color.White
        Me.lblPortSetting.Location = New System.Drawing.Point(688, 669)
        Me.lblPortSetting.Name = "lblPortSetting"
        Me.lblPortSetting.Size = New System.Drawing.Size(279, 36)
        Me.lblPortSetting.TabIndex = 87
        Me.lblPortSetting.Text = "Port Setting"
        Me.lblPortSetting.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnConnectBlueHelp
        '
        Me.btnConnectBlueHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnConnectBlueHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConnectBlueHelp.ForeColor = System.Drawing.Color.White
        Me.btnConnectBlueHelp.Location = New System.Drawing.Point(856, 601)
        Me.btnConnectBlueHelp.Name = "btnConnectBlueHelp"
        Me.btnConnectBlueHelp.Size = New System.Drawing.Size(146, 36)
        Me.btnConnectBlueHelp.TabIndex = 88
        Me.btnConnectBlueHelp.Text = "Help Connecting Bluetooth"
        Me.btnConnectBlueHelp.UseVisualStyleBackColor = False
        '
        'lblThoughtwareAlert
        '
        Me.lblThoughtwareAlert.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblThoughtwareAlert.BackColor = System.Drawing.Color.Transparent
        Me.lblThoughtwareAlert.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThoughtwareAlert.ForeColor = System.Drawing.Color.White
        Me.lblThoughtwareAlert.Location = New System.Drawing.Point(21, 215)
        Me.lblThoughtwareAlert.Name = "lblThoughtwareAlert"
        Me.lblThoughtwareAlert.Size = New System.Drawing.Size(227, 106)
        Me.lblThoughtwareAlert.TabIndex = 89
        Me.lblThoughtwareAlert.Text = "Label4"
        Me.lblThoughtwareAlert.Visible = False
        '
        'btnSetIP
        '
        Me.btnSetIP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSetIP.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnSetIP.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetIP.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSetIP.Appearance.Options.UseBorderColor = True
        Me.btnSetIP.Appearance.Options.UseFont = True
        Me.btnSetIP.Appearance.Options.UseForeColor = True
        Me.btnSetIP.Appearance.Options.UseTextOptions = True
        Me.btnSetIP.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSetIP.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSetIP.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnSetIP.Location = New System.Drawing.Point(180, 103)
        Me.btnSetIP.Name = "btnSetIP"
        Me.btnSetIP.Size = New System.Drawing.Size(210, 44)
        Me.btnSetIP.TabIndex = 90
        Me.btnSetIP.Text = "Set IP Address"
        '
        'chkHideOverheadLines
        '
        Me.chkHideOverheadLines.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkHideOverheadLines.AutoSize = True
        Me.chkHideOverheadLines.BackColor = System.Drawing.Color.Transparent
        Me.chkHideOverheadLines.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideOverheadLines.ForeColor = System.Drawing.Color.White
        Me.chkHideOverheadLines.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkHideOverheadLines.Location = New System.Drawing.Point(87, 641)
        Me.chkHideOverheadLines.Name = "chkHideOverheadLines"
        Me.chkHideOverheadLines.Size = New System.Drawing.Size(220, 25)
        Me.chkHideOverheadLines.TabIndex = 92
        Me.chkHideOverheadLines.Text = "Hide Overhead Graph Lines"
        Me.chkHideOverheadLines.UseVisualStyleBackColor = False
        '
        'lblLanes
        '
        Me.lblLanes.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLanes.BackColor = System.Drawing.Color.Transparent
        Me.lblLanes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLanes.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Lanes", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.lblLanes.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLanes.ForeColor = System.Drawing.Color.White
        Me.lblLanes.Location = New System.Drawing.Point(611, 75)
        Me.lblLanes.Name = "lblLanes"
        Me.lblLanes.Size = New System.Drawing.Size(80, 24)
        Me.lblLanes.TabIndex = 74
        Me.lblLanes.Text = My.MySettings.Default.Lanes
        Me.lblLanes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.Header.GoToPage = "SETTINGS"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HeaderForeColor = System.Drawing.Color.White
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 40)
        Me.Header.TabIndex = 0
        Me.Header.Title = "BRADATIX SETTINGS"
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(394, 197)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(213, 32)
        Me.Label4.TabIndex = 93
        Me.Label4.Text = "Select Thoughtware"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.lblThoughtwareAlert)
        Me.C1Sizer1.Controls.Add(Me.Label4)
        Me.C1Sizer1.Controls.Add(Me.drpThoughtware)
        Me.C1Sizer1.Controls.Add(Me.chkHideOverheadLines)
        Me.C1Sizer1.Controls.Add(Me.lblModel)
        Me.C1Sizer1.Controls.Add(Me.btnSetIP)
        Me.C1Sizer1.Controls.Add(Me.lblMachine)
        Me.C1Sizer1.Controls.Add(Me.PopPort)
        Me.C1Sizer1.Controls.Add(Me.btnConnectBlueHelp)
        Me.C1Sizer1.Controls.Add(Me.lblCenterName)
        Me.C1Sizer1.Controls.Add(Me.lblPortSetting)
        Me.C1Sizer1.Controls.Add(Me.txtCenter)
        Me.C1Sizer1.Controls.Add(Me.Bluetooth)
        Me.C1Sizer1.Controls.Add(Me.Label1)
        Me.C1Sizer1.Controls.Add(Me.lblCommunicationPort)
        Me.C1Sizer1.Controls.Add(Me.btnWalker)
        Me.C1Sizer1.Controls.Add(Me.btnDefaultMicroliters)
        Me.C1Sizer1.Controls.Add(Me.btnION)
        Me.C1Sizer1.Controls.Add(Me.lblDefaultMicrolitersValue)
        Me.C1Sizer1.Controls.Add(Me.btnSetPort)
        Me.C1Sizer1.Controls.Add(Me.lblThoughtware)
        Me.C1Sizer1.Controls.Add(Me.btnWriteCenterName)
        Me.C1Sizer1.Controls.Add(Me.Label3)
        Me.C1Sizer1.Controls.Add(Me.gbCleanerUpgrade)
        Me.C1Sizer1.Controls.Add(Me.lblBufferSpeed4)
        Me.C1Sizer1.Controls.Add(Me.gbVariableBuff)
        Me.C1Sizer1.Controls.Add(Me.lblBufferSpeed3)
        Me.C1Sizer1.Controls.Add(Me.chkUpdate)
        Me.C1Sizer1.Controls.Add(Me.lblBufferSpeed2)
        Me.C1Sizer1.Controls.Add(Me.lblTankA)
        Me.C1Sizer1.Controls.Add(Me.btnSetBufferSpeeds)
        Me.C1Sizer1.Controls.Add(Me.txtTankA)
        Me.C1Sizer1.Controls.Add(Me.lblBufferSpeed1)
        Me.C1Sizer1.Controls.Add(Me.lblTankB)
        Me.C1Sizer1.Controls.Add(Me.btnSetLanes)
        Me.C1Sizer1.Controls.Add(Me.txtTankB)
        Me.C1Sizer1.Controls.Add(Me.lblLanes)
        Me.C1Sizer1.Controls.Add(Me.Label2)
        Me.C1Sizer1.Controls.Add(Me.gbShowCleanerData)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 40)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 728)
        Me.C1Sizer1.TabIndex = 94
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pBradatixSettings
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
        Me.Name = "pBradatixSettings"
        Me.Size = New System.Drawing.Size(1024, 768)
        Me.PopPort.ResumeLayout(False)
        Me.PopPort.PerformLayout()
        Me.gbCleanerUpgrade.ResumeLayout(False)
        Me.gbCleanerUpgrade.PerformLayout()
        Me.gbVariableBuff.ResumeLayout(False)
        Me.gbVariableBuff.PerformLayout()
        Me.gbShowCleanerData.ResumeLayout(False)
        Me.gbShowCleanerData.PerformLayout()
        CType(Me.Bluetooth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.C1Sizer1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header As Header
    Friend WithEvents drpThoughtware As System.Windows.Forms.ComboBox
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents lblMachine As System.Windows.Forms.Label
    Friend WithEvents PopPort As Syncfusion.Windows.Forms.PopupControlContainer
    Friend WithEvents lblCom As System.Windows.Forms.Label
    Friend WithEvents btnCheckPort As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblClosePopPort As System.Windows.Forms.Label
    Friend WithEvents lblCenterName As System.Windows.Forms.Label
    Friend WithEvents txtCenter As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnWalker As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnION As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSetPort As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnWriteCenterName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gbCleanerUpgrade As System.Windows.Forms.GroupBox
    Friend WithEvents rdCleanerUpgradeNo As System.Windows.Forms.RadioButton
    Friend WithEvents rdCleanerUpgradeYes As System.Windows.Forms.RadioButton
    Friend WithEvents gbVariableBuff As System.Windows.Forms.GroupBox
    Friend WithEvents rdVariableBuffNo As System.Windows.Forms.RadioButton
    Friend WithEvents rdVariableBuffYes As System.Windows.Forms.RadioButton
    Friend WithEvents chkUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents lblTankA As System.Windows.Forms.Label
    Friend WithEvents txtTankA As System.Windows.Forms.TextBox
    Friend WithEvents txtTankB As System.Windows.Forms.TextBox
    Friend WithEvents lblTankB As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gbShowCleanerData As System.Windows.Forms.GroupBox
    Friend WithEvents rdShowCleanerDataNo As System.Windows.Forms.RadioButton
    Friend WithEvents rdShowCleanerDataYes As System.Windows.Forms.RadioButton
    Friend WithEvents lblLanes As System.Windows.Forms.Label
    Friend WithEvents btnSetLanes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBufferSpeed1 As System.Windows.Forms.Label
    Friend WithEvents btnSetBufferSpeeds As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBufferSpeed2 As System.Windows.Forms.Label
    Friend WithEvents lblBufferSpeed4 As System.Windows.Forms.Label
    Friend WithEvents lblBufferSpeed3 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblThoughtware As System.Windows.Forms.Label
    Friend WithEvents lblDefaultMicrolitersValue As System.Windows.Forms.Label
    Friend WithEvents btnDefaultMicroliters As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCommunicationPort As System.Windows.Forms.Label
    Friend WithEvents btnDefaultRatio As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCleanerRatio As System.Windows.Forms.Label
    Friend WithEvents Bluetooth As System.Windows.Forms.PictureBox
    Friend WithEvents lblPortSetting As System.Windows.Forms.Label
    Friend WithEvents btnConnectBlueHelp As System.Windows.Forms.Button
    Friend WithEvents lblThoughtwareAlert As System.Windows.Forms.Label
    Friend WithEvents btnSetIP As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkHideOverheadLines As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer

End Class
