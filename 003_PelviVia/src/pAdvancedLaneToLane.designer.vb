<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pAdvancedLaneToLane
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pAdvancedLaneToLane))
        Me.Header = New PelviVia.Header()
        Me.lblStep6Value = New System.Windows.Forms.Label()
        Me.lblStep6 = New System.Windows.Forms.Label()
        Me.lblStep5Value = New System.Windows.Forms.Label()
        Me.lblStep5 = New System.Windows.Forms.Label()
        Me.lblStep4Value = New System.Windows.Forms.Label()
        Me.lblStep4 = New System.Windows.Forms.Label()
        Me.lblStep3Value = New System.Windows.Forms.Label()
        Me.lblStep3 = New System.Windows.Forms.Label()
        Me.btnHelpNext = New JalveVex.Windows.Forms.Magnetic.Shape3DButton()
        Me.btnHelpBack = New JalveVex.Windows.Forms.Magnetic.Shape3DButton()
        Me.Tab = New C1.Win.C1Command.C1DockingTab()
        Me.Help1 = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblHelp1 = New System.Windows.Forms.Label()
        Me.Help2 = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblHelp2 = New System.Windows.Forms.Label()
        Me.Help3 = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblHelp3 = New System.Windows.Forms.Label()
        Me.Help4 = New C1.Win.C1Command.C1DockingTabPage()
        Me.lblHelp4 = New System.Windows.Forms.Label()
        Me.lblStep8Value = New System.Windows.Forms.Label()
        Me.lblStep8 = New System.Windows.Forms.Label()
        Me.lblStep7Value = New System.Windows.Forms.Label()
        Me.lblStep7 = New System.Windows.Forms.Label()
        Me.lblStep2Value = New System.Windows.Forms.Label()
        Me.lblStep2 = New System.Windows.Forms.Label()
        Me.lblStep1Value = New System.Windows.Forms.Label()
        Me.lblStep1 = New System.Windows.Forms.Label()
        Me.lblEndLane = New System.Windows.Forms.Label()
        Me.lblLaneTo2 = New System.Windows.Forms.Label()
        Me.lblStartLane = New System.Windows.Forms.Label()
        Me.lblLaneTo = New System.Windows.Forms.Label()
        Me.btnRightToLeft = New DevExpress.XtraEditors.LabelControl()
        Me.btnLeftToRight = New DevExpress.XtraEditors.LabelControl()
        Me.btnLastLane = New DevExpress.XtraEditors.LabelControl()
        Me.btnNextLane = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus1 = New DevExpress.XtraEditors.LabelControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab.SuspendLayout()
        Me.Help1.SuspendLayout()
        Me.Help2.SuspendLayout()
        Me.Help3.SuspendLayout()
        Me.Help4.SuspendLayout()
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
        Me.Header.Title = "ADVANCED LANE TO LANE"
        '
        'lblStep6Value
        '
        Me.lblStep6Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep6Value.BackColor = System.Drawing.Color.Transparent
        Me.lblStep6Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep6Value.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep6Value.ForeColor = System.Drawing.Color.White
        Me.lblStep6Value.Location = New System.Drawing.Point(352, 390)
        Me.lblStep6Value.Name = "lblStep6Value"
        Me.lblStep6Value.Size = New System.Drawing.Size(76, 46)
        Me.lblStep6Value.TabIndex = 66
        Me.lblStep6Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep6
        '
        Me.lblStep6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep6.BackColor = System.Drawing.Color.Transparent
        Me.lblStep6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep6.Enabled = False
        Me.lblStep6.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep6.ForeColor = System.Drawing.Color.White
        Me.lblStep6.Location = New System.Drawing.Point(16, 390)
        Me.lblStep6.Name = "lblStep6"
        Me.lblStep6.Size = New System.Drawing.Size(332, 46)
        Me.lblStep6.TabIndex = 65
        Me.lblStep6.Text = "Step #6 Third Turn"
        Me.lblStep6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep5Value
        '
        Me.lblStep5Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep5Value.BackColor = System.Drawing.Color.Transparent
        Me.lblStep5Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep5Value.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep5Value.ForeColor = System.Drawing.Color.White
        Me.lblStep5Value.Location = New System.Drawing.Point(352, 340)
        Me.lblStep5Value.Name = "lblStep5Value"
        Me.lblStep5Value.Size = New System.Drawing.Size(76, 46)
        Me.lblStep5Value.TabIndex = 64
        Me.lblStep5Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep5
        '
        Me.lblStep5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep5.BackColor = System.Drawing.Color.Transparent
        Me.lblStep5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep5.Enabled = False
        Me.lblStep5.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep5.ForeColor = System.Drawing.Color.White
        Me.lblStep5.Location = New System.Drawing.Point(16, 340)
        Me.lblStep5.Name = "lblStep5"
        Me.lblStep5.Size = New System.Drawing.Size(332, 46)
        Me.lblStep5.TabIndex = 63
        Me.lblStep5.Text = "Step #5 Straight Forward"
        Me.lblStep5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep4Value
        '
        Me.lblStep4Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep4Value.BackColor = System.Drawing.Color.Transparent
        Me.lblStep4Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep4Value.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep4Value.ForeColor = System.Drawing.Color.White
        Me.lblStep4Value.Location = New System.Drawing.Point(352, 288)
        Me.lblStep4Value.Name = "lblStep4Value"
        Me.lblStep4Value.Size = New System.Drawing.Size(76, 48)
        Me.lblStep4Value.TabIndex = 62
        Me.lblStep4Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep4
        '
        Me.lblStep4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep4.BackColor = System.Drawing.Color.Transparent
        Me.lblStep4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep4.Enabled = False
        Me.lblStep4.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep4.ForeColor = System.Drawing.Color.White
        Me.lblStep4.Location = New System.Drawing.Point(16, 288)
        Me.lblStep4.Name = "lblStep4"
        Me.lblStep4.Size = New System.Drawing.Size(332, 48)
        Me.lblStep4.TabIndex = 61
        Me.lblStep4.Text = "Step #4 Second Turn"
        Me.lblStep4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep3Value
        '
        Me.lblStep3Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep3Value.BackColor = System.Drawing.Color.Transparent
        Me.lblStep3Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep3Value.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep3Value.ForeColor = System.Drawing.Color.White
        Me.lblStep3Value.Location = New System.Drawing.Point(352, 239)
        Me.lblStep3Value.Name = "lblStep3Value"
        Me.lblStep3Value.Size = New System.Drawing.Size(76, 45)
        Me.lblStep3Value.TabIndex = 60
        Me.lblStep3Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep3
        '
        Me.lblStep3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep3.BackColor = System.Drawing.Color.Transparent
        Me.lblStep3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep3.Enabled = False
        Me.lblStep3.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep3.ForeColor = System.Drawing.Color.White
        Me.lblStep3.Location = New System.Drawing.Point(16, 239)
        Me.lblStep3.Name = "lblStep3"
        Me.lblStep3.Size = New System.Drawing.Size(332, 45)
        Me.lblStep3.TabIndex = 59
        Me.lblStep3.Text = "Step #3 Straight Forward"
        Me.lblStep3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnHelpNext
        '
        Me.btnHelpNext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHelpNext.BackColor = System.Drawing.Color.Transparent
        Me.btnHelpNext.FaceColor = System.Drawing.Color.Transparent
        Me.btnHelpNext.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold)
        Me.btnHelpNext.Location = New System.Drawing.Point(939, 509)
        Me.btnHelpNext.Name = "btnHelpNext"
        Me.btnHelpNext.PressedColor = System.Drawing.Color.Lime
        Me.btnHelpNext.Shape = JalveVex.Windows.Forms.Magnetic.ShapeKinds.Arrow90CW
        Me.btnHelpNext.Size = New System.Drawing.Size(67, 42)
        Me.btnHelpNext.TabIndex = 58
        Me.btnHelpNext.Text3D = New JalveVex.Windows.Forms.Magnetic.Text3D(True, True, System.Drawing.Color.DarkGray, System.Drawing.Color.White)
        '
        'btnHelpBack
        '
        Me.btnHelpBack.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHelpBack.BackColor = System.Drawing.Color.Transparent
        Me.btnHelpBack.FaceColor = System.Drawing.Color.Transparent
        Me.btnHelpBack.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold)
        Me.btnHelpBack.Location = New System.Drawing.Point(564, 483)
        Me.btnHelpBack.Name = "btnHelpBack"
        Me.btnHelpBack.PressedColor = System.Drawing.Color.Lime
        Me.btnHelpBack.Shape = JalveVex.Windows.Forms.Magnetic.ShapeKinds.Arrow90CCW
        Me.btnHelpBack.Size = New System.Drawing.Size(67, 53)
        Me.btnHelpBack.TabIndex = 57
        Me.btnHelpBack.Text3D = New JalveVex.Windows.Forms.Magnetic.Text3D(True, True, System.Drawing.Color.DarkGray, System.Drawing.Color.White)
        '
        'Tab
        '
        Me.Tab.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Tab.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tab.Controls.Add(Me.Help1)
        Me.Tab.Controls.Add(Me.Help2)
        Me.Tab.Controls.Add(Me.Help3)
        Me.Tab.Controls.Add(Me.Help4)
        Me.Tab.Location = New System.Drawing.Point(564, 87)
        Me.Tab.Name = "Tab"
        Me.Tab.ShowTabs = False
        Me.Tab.Size = New System.Drawing.Size(442, 392)
        Me.Tab.TabIndex = 56
        Me.Tab.TabsSpacing = 0
        Me.Tab.TabStyle = C1.Win.C1Command.TabStyleEnum.Flat
        Me.Tab.VisualStyle = C1.Win.C1Command.VisualStyle.Custom
        Me.Tab.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2010Black
        '
        'Help1
        '
        Me.Help1.BackColor = System.Drawing.Color.DimGray
        Me.Help1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help1.Controls.Add(Me.lblHelp1)
        Me.Help1.Location = New System.Drawing.Point(0, 1)
        Me.Help1.Name = "Help1"
        Me.Help1.Size = New System.Drawing.Size(442, 391)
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
        Me.lblHelp1.Size = New System.Drawing.Size(442, 391)
        Me.lblHelp1.TabIndex = 1
        Me.lblHelp1.Text = "Label1"
        '
        'Help2
        '
        Me.Help2.BackColor = System.Drawing.Color.DimGray
        Me.Help2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help2.Controls.Add(Me.lblHelp2)
        Me.Help2.Location = New System.Drawing.Point(0, 1)
        Me.Help2.Name = "Help2"
        Me.Help2.Size = New System.Drawing.Size(442, 391)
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
        Me.lblHelp2.Size = New System.Drawing.Size(442, 391)
        Me.lblHelp2.TabIndex = 2
        Me.lblHelp2.Text = "Label1"
        '
        'Help3
        '
        Me.Help3.BackColor = System.Drawing.Color.DimGray
        Me.Help3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help3.Controls.Add(Me.lblHelp3)
        Me.Help3.Location = New System.Drawing.Point(0, 1)
        Me.Help3.Name = "Help3"
        Me.Help3.Size = New System.Drawing.Size(442, 391)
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
        Me.lblHelp3.Size = New System.Drawing.Size(442, 391)
        Me.lblHelp3.TabIndex = 2
        Me.lblHelp3.Text = "Label1"
        '
        'Help4
        '
        Me.Help4.BackColor = System.Drawing.Color.DimGray
        Me.Help4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Help4.Controls.Add(Me.lblHelp4)
        Me.Help4.Location = New System.Drawing.Point(0, 1)
        Me.Help4.Name = "Help4"
        Me.Help4.Size = New System.Drawing.Size(442, 391)
        Me.Help4.TabIndex = 3
        Me.Help4.Text = "Page5"
        '
        'lblHelp4
        '
        Me.lblHelp4.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp4.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblHelp4.ForeColor = System.Drawing.Color.White
        Me.lblHelp4.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp4.Name = "lblHelp4"
        Me.lblHelp4.Size = New System.Drawing.Size(442, 391)
        Me.lblHelp4.TabIndex = 2
        Me.lblHelp4.Text = "Label1"
        '
        'lblStep8Value
        '
        Me.lblStep8Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep8Value.BackColor = System.Drawing.Color.Transparent
        Me.lblStep8Value.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep8Value.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep8Value.ForeColor = System.Drawing.Color.White
        Me.lblStep8Value.Location = New System.Drawing.Point(352, 483)
        Me.lblStep8Value.Name = "lblStep8Value"
        Me.lblStep8Value.Size = New System.Drawing.Size(76, 53)
        Me.lblStep8Value.TabIndex = 53
        Me.lblStep8Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep8
        '
        Me.lblStep8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep8.BackColor = System.Drawing.Color.Transparent
        Me.lblStep8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep8.Enabled = False
        Me.lblStep8.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep8.ForeColor = System.Drawing.Color.White
        Me.lblStep8.Location = New System.Drawing.Point(16, 483)
        Me.lblStep8.Name = "lblStep8"
        Me.lblStep8.Size = New System.Drawing.Size(332, 53)
        Me.lblStep8.TabIndex = 52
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
        Me.lblStep7Value.Location = New System.Drawing.Point(352, 440)
        Me.lblStep7Value.Name = "lblStep7Value"
        Me.lblStep7Value.Size = New System.Drawing.Size(76, 39)
        Me.lblStep7Value.TabIndex = 51
        Me.lblStep7Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep7
        '
        Me.lblStep7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep7.BackColor = System.Drawing.Color.Transparent
        Me.lblStep7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep7.Enabled = False
        Me.lblStep7.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep7.ForeColor = System.Drawing.Color.White
        Me.lblStep7.Location = New System.Drawing.Point(16, 440)
        Me.lblStep7.Name = "lblStep7"
        Me.lblStep7.Size = New System.Drawing.Size(332, 39)
        Me.lblStep7.TabIndex = 50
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
        Me.lblStep2Value.Location = New System.Drawing.Point(352, 190)
        Me.lblStep2Value.Name = "lblStep2Value"
        Me.lblStep2Value.Size = New System.Drawing.Size(76, 45)
        Me.lblStep2Value.TabIndex = 49
        Me.lblStep2Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep2
        '
        Me.lblStep2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep2.BackColor = System.Drawing.Color.Transparent
        Me.lblStep2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep2.Enabled = False
        Me.lblStep2.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep2.ForeColor = System.Drawing.Color.White
        Me.lblStep2.Location = New System.Drawing.Point(16, 190)
        Me.lblStep2.Name = "lblStep2"
        Me.lblStep2.Size = New System.Drawing.Size(332, 45)
        Me.lblStep2.TabIndex = 48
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
        Me.lblStep1Value.Location = New System.Drawing.Point(352, 136)
        Me.lblStep1Value.Name = "lblStep1Value"
        Me.lblStep1Value.Size = New System.Drawing.Size(76, 50)
        Me.lblStep1Value.TabIndex = 47
        Me.lblStep1Value.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep1
        '
        Me.lblStep1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStep1.BackColor = System.Drawing.Color.Transparent
        Me.lblStep1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStep1.Enabled = False
        Me.lblStep1.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStep1.ForeColor = System.Drawing.Color.White
        Me.lblStep1.Location = New System.Drawing.Point(16, 136)
        Me.lblStep1.Name = "lblStep1"
        Me.lblStep1.Size = New System.Drawing.Size(332, 50)
        Me.lblStep1.TabIndex = 46
        Me.lblStep1.Text = "Step #1 Stop On Approach"
        Me.lblStep1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEndLane
        '
        Me.lblEndLane.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblEndLane.BackColor = System.Drawing.Color.Transparent
        Me.lblEndLane.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEndLane.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblEndLane.ForeColor = System.Drawing.Color.White
        Me.lblEndLane.Location = New System.Drawing.Point(321, 17)
        Me.lblEndLane.Name = "lblEndLane"
        Me.lblEndLane.Size = New System.Drawing.Size(76, 55)
        Me.lblEndLane.TabIndex = 43
        Me.lblEndLane.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLaneTo2
        '
        Me.lblLaneTo2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLaneTo2.BackColor = System.Drawing.Color.Transparent
        Me.lblLaneTo2.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblLaneTo2.ForeColor = System.Drawing.Color.White
        Me.lblLaneTo2.Location = New System.Drawing.Point(223, 17)
        Me.lblLaneTo2.Name = "lblLaneTo2"
        Me.lblLaneTo2.Size = New System.Drawing.Size(113, 55)
        Me.lblLaneTo2.TabIndex = 42
        Me.lblLaneTo2.Text = "To Lane:"
        Me.lblLaneTo2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStartLane
        '
        Me.lblStartLane.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStartLane.BackColor = System.Drawing.Color.Transparent
        Me.lblStartLane.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStartLane.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblStartLane.ForeColor = System.Drawing.Color.White
        Me.lblStartLane.Location = New System.Drawing.Point(143, 17)
        Me.lblStartLane.Name = "lblStartLane"
        Me.lblStartLane.Size = New System.Drawing.Size(76, 55)
        Me.lblStartLane.TabIndex = 41
        Me.lblStartLane.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLaneTo
        '
        Me.lblLaneTo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLaneTo.BackColor = System.Drawing.Color.Transparent
        Me.lblLaneTo.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblLaneTo.ForeColor = System.Drawing.Color.White
        Me.lblLaneTo.Location = New System.Drawing.Point(64, 17)
        Me.lblLaneTo.Name = "lblLaneTo"
        Me.lblLaneTo.Size = New System.Drawing.Size(75, 55)
        Me.lblLaneTo.TabIndex = 40
        Me.lblLaneTo.Text = "Lane:"
        Me.lblLaneTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRightToLeft
        '
        Me.btnRightToLeft.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRightToLeft.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnRightToLeft.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRightToLeft.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnRightToLeft.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRightToLeft.Appearance.Options.UseBorderColor = True
        Me.btnRightToLeft.Appearance.Options.UseFont = True
        Me.btnRightToLeft.Appearance.Options.UseForeColor = True
        Me.btnRightToLeft.Appearance.Options.UseImageAlign = True
        Me.btnRightToLeft.Appearance.Options.UseTextOptions = True
        Me.btnRightToLeft.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRightToLeft.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnRightToLeft.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnRightToLeft.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnRightToLeft.Location = New System.Drawing.Point(223, 623)
        Me.btnRightToLeft.Name = "btnRightToLeft"
        Me.btnRightToLeft.Size = New System.Drawing.Size(205, 45)
        Me.btnRightToLeft.TabIndex = 201
        Me.btnRightToLeft.Text = "Right To Left"
        Me.btnRightToLeft.ToolTip = "Click to use or not use"
        '
        'btnLeftToRight
        '
        Me.btnLeftToRight.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnLeftToRight.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnLeftToRight.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeftToRight.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnLeftToRight.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLeftToRight.Appearance.Options.UseBorderColor = True
        Me.btnLeftToRight.Appearance.Options.UseFont = True
        Me.btnLeftToRight.Appearance.Options.UseForeColor = True
        Me.btnLeftToRight.Appearance.Options.UseImageAlign = True
        Me.btnLeftToRight.Appearance.Options.UseTextOptions = True
        Me.btnLeftToRight.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnLeftToRight.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnLeftToRight.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnLeftToRight.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnLeftToRight.Location = New System.Drawing.Point(223, 555)
        Me.btnLeftToRight.Name = "btnLeftToRight"
        Me.btnLeftToRight.Size = New System.Drawing.Size(205, 45)
        Me.btnLeftToRight.TabIndex = 200
        Me.btnLeftToRight.Text = "Left To Right"
        Me.btnLeftToRight.ToolTip = "Click to use or not use"
        '
        'btnLastLane
        '
        Me.btnLastLane.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnLastLane.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnLastLane.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLastLane.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnLastLane.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLastLane.Appearance.Options.UseBorderColor = True
        Me.btnLastLane.Appearance.Options.UseFont = True
        Me.btnLastLane.Appearance.Options.UseForeColor = True
        Me.btnLastLane.Appearance.Options.UseImageAlign = True
        Me.btnLastLane.Appearance.Options.UseTextOptions = True
        Me.btnLastLane.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnLastLane.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnLastLane.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnLastLane.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnLastLane.Location = New System.Drawing.Point(286, 87)
        Me.btnLastLane.Name = "btnLastLane"
        Me.btnLastLane.Size = New System.Drawing.Size(142, 45)
        Me.btnLastLane.TabIndex = 203
        Me.btnLastLane.Text = "Last Lane"
        '
        'btnNextLane
        '
        Me.btnNextLane.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNextLane.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnNextLane.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNextLane.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnNextLane.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNextLane.Appearance.Options.UseBorderColor = True
        Me.btnNextLane.Appearance.Options.UseFont = True
        Me.btnNextLane.Appearance.Options.UseForeColor = True
        Me.btnNextLane.Appearance.Options.UseImageAlign = True
        Me.btnNextLane.Appearance.Options.UseTextOptions = True
        Me.btnNextLane.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnNextLane.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnNextLane.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnNextLane.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnNextLane.Location = New System.Drawing.Point(16, 87)
        Me.btnNextLane.Name = "btnNextLane"
        Me.btnNextLane.Size = New System.Drawing.Size(142, 45)
        Me.btnNextLane.TabIndex = 202
        Me.btnNextLane.Text = "Next Lane"
        '
        'btnPlus10
        '
        Me.btnPlus10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus10.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnPlus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnPlus10.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus10.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus10.Appearance.Options.UseBorderColor = True
        Me.btnPlus10.Appearance.Options.UseFont = True
        Me.btnPlus10.Appearance.Options.UseForeColor = True
        Me.btnPlus10.Appearance.Options.UseImageAlign = True
        Me.btnPlus10.Appearance.Options.UseTextOptions = True
        Me.btnPlus10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPlus10.Enabled = False
        Me.btnPlus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus10.Location = New System.Drawing.Point(467, 390)
        Me.btnPlus10.Name = "btnPlus10"
        Me.btnPlus10.Size = New System.Drawing.Size(69, 46)
        Me.btnPlus10.TabIndex = 207
        Me.btnPlus10.Text = "+10"
        '
        'btnPlus1
        '
        Me.btnPlus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus1.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnPlus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnPlus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus1.Appearance.Options.UseBorderColor = True
        Me.btnPlus1.Appearance.Options.UseFont = True
        Me.btnPlus1.Appearance.Options.UseForeColor = True
        Me.btnPlus1.Appearance.Options.UseImageAlign = True
        Me.btnPlus1.Appearance.Options.UseTextOptions = True
        Me.btnPlus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPlus1.Enabled = False
        Me.btnPlus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus1.Location = New System.Drawing.Point(467, 315)
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.Size = New System.Drawing.Size(69, 45)
        Me.btnPlus1.TabIndex = 206
        Me.btnPlus1.Text = "+1"
        '
        'btnMinus10
        '
        Me.btnMinus10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus10.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnMinus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnMinus10.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus10.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus10.Appearance.Options.UseBorderColor = True
        Me.btnMinus10.Appearance.Options.UseFont = True
        Me.btnMinus10.Appearance.Options.UseForeColor = True
        Me.btnMinus10.Appearance.Options.UseImageAlign = True
        Me.btnMinus10.Appearance.Options.UseTextOptions = True
        Me.btnMinus10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnMinus10.Enabled = False
        Me.btnMinus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus10.Location = New System.Drawing.Point(467, 239)
        Me.btnMinus10.Name = "btnMinus10"
        Me.btnMinus10.Size = New System.Drawing.Size(69, 45)
        Me.btnMinus10.TabIndex = 205
        Me.btnMinus10.Text = "-10"
        '
        'btnMinus1
        '
        Me.btnMinus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus1.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnMinus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.btnMinus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus1.Appearance.Options.UseBorderColor = True
        Me.btnMinus1.Appearance.Options.UseFont = True
        Me.btnMinus1.Appearance.Options.UseForeColor = True
        Me.btnMinus1.Appearance.Options.UseImageAlign = True
        Me.btnMinus1.Appearance.Options.UseTextOptions = True
        Me.btnMinus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnMinus1.Enabled = False
        Me.btnMinus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus1.Location = New System.Drawing.Point(467, 163)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(69, 45)
        Me.btnMinus1.TabIndex = 204
        Me.btnMinus1.Text = "-1"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(16, 555)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(175, 113)
        Me.Label1.TabIndex = 226
        Me.Label1.Text = "Choose Direction First"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.btnNextLane)
        Me.C1Sizer1.Controls.Add(Me.Label1)
        Me.C1Sizer1.Controls.Add(Me.lblLaneTo)
        Me.C1Sizer1.Controls.Add(Me.btnPlus10)
        Me.C1Sizer1.Controls.Add(Me.lblStartLane)
        Me.C1Sizer1.Controls.Add(Me.btnPlus1)
        Me.C1Sizer1.Controls.Add(Me.lblLaneTo2)
        Me.C1Sizer1.Controls.Add(Me.btnMinus10)
        Me.C1Sizer1.Controls.Add(Me.lblEndLane)
        Me.C1Sizer1.Controls.Add(Me.btnMinus1)
        Me.C1Sizer1.Controls.Add(Me.lblStep1)
        Me.C1Sizer1.Controls.Add(Me.btnLastLane)
        Me.C1Sizer1.Controls.Add(Me.lblStep1Value)
        Me.C1Sizer1.Controls.Add(Me.lblStep2)
        Me.C1Sizer1.Controls.Add(Me.btnRightToLeft)
        Me.C1Sizer1.Controls.Add(Me.lblStep2Value)
        Me.C1Sizer1.Controls.Add(Me.btnLeftToRight)
        Me.C1Sizer1.Controls.Add(Me.lblStep7)
        Me.C1Sizer1.Controls.Add(Me.lblStep6Value)
        Me.C1Sizer1.Controls.Add(Me.lblStep7Value)
        Me.C1Sizer1.Controls.Add(Me.lblStep6)
        Me.C1Sizer1.Controls.Add(Me.lblStep8)
        Me.C1Sizer1.Controls.Add(Me.lblStep5Value)
        Me.C1Sizer1.Controls.Add(Me.lblStep8Value)
        Me.C1Sizer1.Controls.Add(Me.lblStep5)
        Me.C1Sizer1.Controls.Add(Me.Tab)
        Me.C1Sizer1.Controls.Add(Me.lblStep4Value)
        Me.C1Sizer1.Controls.Add(Me.btnHelpBack)
        Me.C1Sizer1.Controls.Add(Me.lblStep4)
        Me.C1Sizer1.Controls.Add(Me.btnHelpNext)
        Me.C1Sizer1.Controls.Add(Me.lblStep3Value)
        Me.C1Sizer1.Controls.Add(Me.lblStep3)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 227
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pAdvancedLaneToLane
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
        Me.Name = "pAdvancedLaneToLane"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.Tab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab.ResumeLayout(False)
        Me.Help1.ResumeLayout(False)
        Me.Help2.ResumeLayout(False)
        Me.Help3.ResumeLayout(False)
        Me.Help4.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header As PelviVia.Header
    Friend WithEvents lblStep6Value As System.Windows.Forms.Label
    Friend WithEvents lblStep6 As System.Windows.Forms.Label
    Friend WithEvents lblStep5Value As System.Windows.Forms.Label
    Friend WithEvents lblStep5 As System.Windows.Forms.Label
    Friend WithEvents lblStep4Value As System.Windows.Forms.Label
    Friend WithEvents lblStep4 As System.Windows.Forms.Label
    Friend WithEvents lblStep3Value As System.Windows.Forms.Label
    Friend WithEvents lblStep3 As System.Windows.Forms.Label
    Friend WithEvents btnHelpNext As JalveVex.Windows.Forms.Magnetic.Shape3DButton
    Friend WithEvents btnHelpBack As JalveVex.Windows.Forms.Magnetic.Shape3DButton
    Friend WithEvents Tab As C1.Win.C1Command.C1DockingTab
    Friend WithEvents Help1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp1 As System.Windows.Forms.Label
    Friend WithEvents Help2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp2 As System.Windows.Forms.Label
    Friend WithEvents Help3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp3 As System.Windows.Forms.Label
    Friend WithEvents Help4 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp4 As System.Windows.Forms.Label
    Friend WithEvents lblStep8Value As System.Windows.Forms.Label
    Friend WithEvents lblStep8 As System.Windows.Forms.Label
    Friend WithEvents lblStep7Value As System.Windows.Forms.Label
    Friend WithEvents lblStep7 As System.Windows.Forms.Label
    Friend WithEvents lblStep2Value As System.Windows.Forms.Label
    Friend WithEvents lblStep2 As System.Windows.Forms.Label
    Friend WithEvents lblStep1Value As System.Windows.Forms.Label
    Friend WithEvents lblStep1 As System.Windows.Forms.Label
    Friend WithEvents lblEndLane As System.Windows.Forms.Label
    Friend WithEvents lblLaneTo2 As System.Windows.Forms.Label
    Friend WithEvents lblStartLane As System.Windows.Forms.Label
    Friend WithEvents lblLaneTo As System.Windows.Forms.Label
    Friend WithEvents btnRightToLeft As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnLeftToRight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnLastLane As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnNextLane As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer

End Class
