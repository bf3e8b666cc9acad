<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pVoltageCalibration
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pVoltageCalibration))
        Me.pnCRV = New System.Windows.Forms.Panel()
        Me.lblCRVVoltsInput = New System.Windows.Forms.Label()
        Me.lblCRVVoltsInputDisplay = New System.Windows.Forms.Label()
        Me.lblCRVVoltsText = New System.Windows.Forms.Label()
        Me.lblCrvVoltsNumber = New System.Windows.Forms.Label()
        Me.lblCRVVoltage = New System.Windows.Forms.Label()
        Me.pnBattery = New System.Windows.Forms.Panel()
        Me.lblBatVoltsInput = New System.Windows.Forms.Label()
        Me.lblBatVoltsInputDisplay = New System.Windows.Forms.Label()
        Me.lblBatVoltsText = New System.Windows.Forms.Label()
        Me.lblBatVoltNumber = New System.Windows.Forms.Label()
        Me.lblBatteryVoltage = New System.Windows.Forms.Label()
        Me.lblHelp3 = New System.Windows.Forms.Label()
        Me.lblHelp2 = New System.Windows.Forms.Label()
        Me.lblHelp1 = New System.Windows.Forms.Label()
        Me.btnPlus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnCheckBattery = New DevExpress.XtraEditors.LabelControl()
        Me.btnCheckCRV = New DevExpress.XtraEditors.LabelControl()
        Me.cnn = New JalveVex.Win.Widgets.Light()
        Me.Header = New PelviVia.Header()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.pnCRV.SuspendLayout()
        Me.pnBattery.SuspendLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnCRV
        '
        Me.pnCRV.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnCRV.BackColor = System.Drawing.Color.Transparent
        Me.pnCRV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnCRV.Controls.Add(Me.lblCRVVoltsInput)
        Me.pnCRV.Controls.Add(Me.lblCRVVoltsInputDisplay)
        Me.pnCRV.Controls.Add(Me.lblCRVVoltsText)
        Me.pnCRV.Controls.Add(Me.lblCrvVoltsNumber)
        Me.pnCRV.Controls.Add(Me.lblCRVVoltage)
        Me.pnCRV.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnCRV.ForeColor = System.Drawing.Color.White
        Me.pnCRV.Location = New System.Drawing.Point(35, 199)
        Me.pnCRV.Name = "pnCRV"
        Me.pnCRV.Size = New System.Drawing.Size(919, 88)
        Me.pnCRV.TabIndex = 20
        '
        'lblCRVVoltsInput
        '
        Me.lblCRVVoltsInput.BackColor = System.Drawing.Color.DarkOrange
        Me.lblCRVVoltsInput.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblCRVVoltsInput.ForeColor = System.Drawing.Color.Black
        Me.lblCRVVoltsInput.Location = New System.Drawing.Point(679, 4)
        Me.lblCRVVoltsInput.Name = "lblCRVVoltsInput"
        Me.lblCRVVoltsInput.Size = New System.Drawing.Size(85, 53)
        Me.lblCRVVoltsInput.TabIndex = 7
        Me.lblCRVVoltsInput.Text = "10"
        Me.lblCRVVoltsInput.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCRVVoltsInputDisplay
        '
        Me.lblCRVVoltsInputDisplay.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblCRVVoltsInputDisplay.Location = New System.Drawing.Point(802, 23)
        Me.lblCRVVoltsInputDisplay.Name = "lblCRVVoltsInputDisplay"
        Me.lblCRVVoltsInputDisplay.Size = New System.Drawing.Size(111, 44)
        Me.lblCRVVoltsInputDisplay.TabIndex = 5
        Me.lblCRVVoltsInputDisplay.Text = "500"
        Me.lblCRVVoltsInputDisplay.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCRVVoltsText
        '
        Me.lblCRVVoltsText.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCRVVoltsText.Location = New System.Drawing.Point(495, 4)
        Me.lblCRVVoltsText.Name = "lblCRVVoltsText"
        Me.lblCRVVoltsText.Size = New System.Drawing.Size(133, 77)
        Me.lblCRVVoltsText.TabIndex = 3
        Me.lblCRVVoltsText.Text = "Volts"
        '
        'lblCrvVoltsNumber
        '
        Me.lblCrvVoltsNumber.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCrvVoltsNumber.Location = New System.Drawing.Point(325, 4)
        Me.lblCrvVoltsNumber.Name = "lblCrvVoltsNumber"
        Me.lblCrvVoltsNumber.Size = New System.Drawing.Size(133, 77)
        Me.lblCrvVoltsNumber.TabIndex = 2
        Me.lblCrvVoltsNumber.Text = "FF.F"
        '
        'lblCRVVoltage
        '
        Me.lblCRVVoltage.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCRVVoltage.Location = New System.Drawing.Point(4, 4)
        Me.lblCRVVoltage.Name = "lblCRVVoltage"
        Me.lblCRVVoltage.Size = New System.Drawing.Size(275, 79)
        Me.lblCRVVoltage.TabIndex = 1
        Me.lblCRVVoltage.Text = "CVR Voltage"
        '
        'pnBattery
        '
        Me.pnBattery.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnBattery.BackColor = System.Drawing.Color.Transparent
        Me.pnBattery.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnBattery.Controls.Add(Me.lblBatVoltsInput)
        Me.pnBattery.Controls.Add(Me.lblBatVoltsInputDisplay)
        Me.pnBattery.Controls.Add(Me.lblBatVoltsText)
        Me.pnBattery.Controls.Add(Me.lblBatVoltNumber)
        Me.pnBattery.Controls.Add(Me.lblBatteryVoltage)
        Me.pnBattery.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnBattery.ForeColor = System.Drawing.Color.White
        Me.pnBattery.Location = New System.Drawing.Point(35, 109)
        Me.pnBattery.Name = "pnBattery"
        Me.pnBattery.Size = New System.Drawing.Size(919, 86)
        Me.pnBattery.TabIndex = 19
        '
        'lblBatVoltsInput
        '
        Me.lblBatVoltsInput.BackColor = System.Drawing.Color.DarkOrange
        Me.lblBatVoltsInput.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblBatVoltsInput.ForeColor = System.Drawing.Color.Black
        Me.lblBatVoltsInput.Location = New System.Drawing.Point(679, 7)
        Me.lblBatVoltsInput.Name = "lblBatVoltsInput"
        Me.lblBatVoltsInput.Size = New System.Drawing.Size(85, 53)
        Me.lblBatVoltsInput.TabIndex = 8
        Me.lblBatVoltsInput.Text = "10"
        Me.lblBatVoltsInput.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBatVoltsInputDisplay
        '
        Me.lblBatVoltsInputDisplay.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblBatVoltsInputDisplay.Location = New System.Drawing.Point(802, 16)
        Me.lblBatVoltsInputDisplay.Name = "lblBatVoltsInputDisplay"
        Me.lblBatVoltsInputDisplay.Size = New System.Drawing.Size(111, 44)
        Me.lblBatVoltsInputDisplay.TabIndex = 4
        Me.lblBatVoltsInputDisplay.Text = "500"
        Me.lblBatVoltsInputDisplay.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBatVoltsText
        '
        Me.lblBatVoltsText.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatVoltsText.Location = New System.Drawing.Point(495, 6)
        Me.lblBatVoltsText.Name = "lblBatVoltsText"
        Me.lblBatVoltsText.Size = New System.Drawing.Size(133, 77)
        Me.lblBatVoltsText.TabIndex = 2
        Me.lblBatVoltsText.Text = "Volts"
        '
        'lblBatVoltNumber
        '
        Me.lblBatVoltNumber.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatVoltNumber.Location = New System.Drawing.Point(325, 4)
        Me.lblBatVoltNumber.Name = "lblBatVoltNumber"
        Me.lblBatVoltNumber.Size = New System.Drawing.Size(133, 77)
        Me.lblBatVoltNumber.TabIndex = 1
        Me.lblBatVoltNumber.Text = "FF.F"
        '
        'lblBatteryVoltage
        '
        Me.lblBatteryVoltage.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatteryVoltage.Location = New System.Drawing.Point(4, 4)
        Me.lblBatteryVoltage.Name = "lblBatteryVoltage"
        Me.lblBatteryVoltage.Size = New System.Drawing.Size(275, 79)
        Me.lblBatteryVoltage.TabIndex = 0
        Me.lblBatteryVoltage.Text = "Battery Voltage"
        '
        'lblHelp3
        '
        Me.lblHelp3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHelp3.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp3.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp3.ForeColor = System.Drawing.Color.White
        Me.lblHelp3.Location = New System.Drawing.Point(35, 492)
        Me.lblHelp3.Name = "lblHelp3"
        Me.lblHelp3.Size = New System.Drawing.Size(919, 75)
        Me.lblHelp3.TabIndex = 16
        Me.lblHelp3.Text = "Label1"
        '
        'lblHelp2
        '
        Me.lblHelp2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHelp2.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp2.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp2.ForeColor = System.Drawing.Color.White
        Me.lblHelp2.Location = New System.Drawing.Point(35, 391)
        Me.lblHelp2.Name = "lblHelp2"
        Me.lblHelp2.Size = New System.Drawing.Size(919, 97)
        Me.lblHelp2.TabIndex = 17
        Me.lblHelp2.Text = "Label1"
        '
        'lblHelp1
        '
        Me.lblHelp1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHelp1.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp1.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp1.ForeColor = System.Drawing.Color.White
        Me.lblHelp1.Location = New System.Drawing.Point(35, 291)
        Me.lblHelp1.Name = "lblHelp1"
        Me.lblHelp1.Size = New System.Drawing.Size(919, 86)
        Me.lblHelp1.TabIndex = 18
        Me.lblHelp1.Text = "Label1"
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
        Me.btnPlus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnPlus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus10.Location = New System.Drawing.Point(519, 600)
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
        Me.btnPlus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnPlus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus1.Location = New System.Drawing.Point(447, 600)
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.Size = New System.Drawing.Size(68, 45)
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
        Me.btnMinus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnMinus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus10.Location = New System.Drawing.Point(357, 600)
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
        Me.btnMinus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnMinus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus1.Location = New System.Drawing.Point(284, 600)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(69, 45)
        Me.btnMinus1.TabIndex = 184
        Me.btnMinus1.Text = "-1"
        '
        'btnCheckBattery
        '
        Me.btnCheckBattery.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCheckBattery.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckBattery.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnCheckBattery.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCheckBattery.Appearance.Options.UseFont = True
        Me.btnCheckBattery.Appearance.Options.UseForeColor = True
        Me.btnCheckBattery.Appearance.Options.UseImageAlign = True
        Me.btnCheckBattery.Appearance.Options.UseTextOptions = True
        Me.btnCheckBattery.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnCheckBattery.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnCheckBattery.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnCheckBattery.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnCheckBattery.Location = New System.Drawing.Point(35, 47)
        Me.btnCheckBattery.Name = "btnCheckBattery"
        Me.btnCheckBattery.Size = New System.Drawing.Size(245, 45)
        Me.btnCheckBattery.TabIndex = 188
        Me.btnCheckBattery.Text = "Check Battery"
        '
        'btnCheckCRV
        '
        Me.btnCheckCRV.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCheckCRV.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckCRV.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnCheckCRV.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCheckCRV.Appearance.Options.UseFont = True
        Me.btnCheckCRV.Appearance.Options.UseForeColor = True
        Me.btnCheckCRV.Appearance.Options.UseImageAlign = True
        Me.btnCheckCRV.Appearance.Options.UseTextOptions = True
        Me.btnCheckCRV.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnCheckCRV.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnCheckCRV.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnCheckCRV.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnCheckCRV.Location = New System.Drawing.Point(715, 47)
        Me.btnCheckCRV.Name = "btnCheckCRV"
        Me.btnCheckCRV.Size = New System.Drawing.Size(239, 45)
        Me.btnCheckCRV.TabIndex = 189
        Me.btnCheckCRV.Text = "Check CVR"
        '
        'cnn
        '
        Me.cnn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cnn.BackColor = System.Drawing.Color.Transparent
        Me.cnn.Bevel.Style = JalveVex.Win.Widgets.BevelStyle.None
        Me.cnn.Location = New System.Drawing.Point(848, 7)
        Me.cnn.Name = "cnn"
        Me.cnn.Size = New System.Drawing.Size(24, 24)
        Me.cnn.Style = JalveVex.Win.Widgets.LightStyle.Round
        Me.cnn.TabIndex = 190
        Me.cnn.Value = 100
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
        Me.Header.Title = "VOLTAGE CALIBRATION"
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.btnCheckBattery)
        Me.C1Sizer1.Controls.Add(Me.lblHelp1)
        Me.C1Sizer1.Controls.Add(Me.btnCheckCRV)
        Me.C1Sizer1.Controls.Add(Me.lblHelp2)
        Me.C1Sizer1.Controls.Add(Me.lblHelp3)
        Me.C1Sizer1.Controls.Add(Me.btnPlus10)
        Me.C1Sizer1.Controls.Add(Me.pnBattery)
        Me.C1Sizer1.Controls.Add(Me.btnPlus1)
        Me.C1Sizer1.Controls.Add(Me.pnCRV)
        Me.C1Sizer1.Controls.Add(Me.btnMinus10)
        Me.C1Sizer1.Controls.Add(Me.btnMinus1)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 191
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pVoltageCalibration
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.PelviVia.My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.C1Sizer1)
        Me.Controls.Add(Me.cnn)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "pVoltageCalibration"
        Me.Size = New System.Drawing.Size(1024, 768)
        Me.pnCRV.ResumeLayout(False)
        Me.pnBattery.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header As Header
    Friend WithEvents pnCRV As Panel
    Friend WithEvents lblCRVVoltsInputDisplay As Label
    Friend WithEvents lblCRVVoltsText As Label
    Friend WithEvents lblCrvVoltsNumber As Label
    Friend WithEvents lblCRVVoltage As Label
    Friend WithEvents pnBattery As Panel
    Friend WithEvents lblBatVoltsInputDisplay As Label
    Friend WithEvents lblBatVoltsText As Label
    Friend WithEvents lblBatVoltNumber As Label
    Friend WithEvents lblBatteryVoltage As Label
    Friend WithEvents lblHelp3 As Label
    Friend WithEvents lblHelp2 As Label
    Friend WithEvents lblHelp1 As Label
    Friend WithEvents btnPlus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnCheckBattery As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnCheckCRV As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cnn As JalveVex.Win.Widgets.Light
    Friend WithEvents lblCRVVoltsInput As Label
    Friend WithEvents lblBatVoltsInput As Label
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
End Class
