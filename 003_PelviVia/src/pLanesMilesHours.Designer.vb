<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pLanesMilesHours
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pLanesMilesHours))
        Me.lblMilesTraveled = New System.Windows.Forms.Label()
        Me.lblMilesOnSqueegee = New System.Windows.Forms.Label()
        Me.lblBufferBrushHours = New System.Windows.Forms.Label()
        Me.lblMainDriveMotorHours = New System.Windows.Forms.Label()
        Me.lblCleanerPumpHours = New System.Windows.Forms.Label()
        Me.lblMilesOnCushionRoller = New System.Windows.Forms.Label()
        Me.lblModeTitle = New System.Windows.Forms.Label()
        Me.lblDustOnlyValue = New System.Windows.Forms.Label()
        Me.lblCleanOnlyValue = New System.Windows.Forms.Label()
        Me.lblOilOnlyValue = New System.Windows.Forms.Label()
        Me.lblCleanAndOilValue = New System.Windows.Forms.Label()
        Me.pnHelp = New System.Windows.Forms.Panel()
        Me.btnCloseHelp = New PelviVia.Level2Tile()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.lbl7PinDriveMotorHours = New System.Windows.Forms.Label()
        Me.lblWaterPumpHours = New System.Windows.Forms.Label()
        Me.lblAForwardBReverseValue = New System.Windows.Forms.Label()
        Me.lblBForwardAReverseValue = New System.Windows.Forms.Label()
        Me.lblOnlyTankAValue = New System.Windows.Forms.Label()
        Me.lblOnlyTankBValue = New System.Windows.Forms.Label()
        Me.lblBothTanksValue = New System.Windows.Forms.Label()
        Me.lblAlternateTanksValue = New System.Windows.Forms.Label()
        Me.btnReport = New PelviVia.Level2Tile()
        Me.lblAlternateTanks = New PelviVia.Level2Tile()
        Me.lblBothTanks = New PelviVia.Level2Tile()
        Me.lblOnlyTankB = New PelviVia.Level2Tile()
        Me.lblOnlyTankA = New PelviVia.Level2Tile()
        Me.lblBForwardAReverse = New PelviVia.Level2Tile()
        Me.lblAForwardBReverse = New PelviVia.Level2Tile()
        Me.btnWaterPumpHours = New PelviVia.Level2Tile()
        Me.btn7PinDriveMotorHours = New PelviVia.Level2Tile()
        Me.btnRead = New PelviVia.Level2Tile()
        Me.btnHelp = New PelviVia.Level2Tile()
        Me.lblDustOnly = New PelviVia.Level2Tile()
        Me.lblCleanOnly = New PelviVia.Level2Tile()
        Me.lblOilOnly = New PelviVia.Level2Tile()
        Me.lblCleanAndOil = New PelviVia.Level2Tile()
        Me.btnMilesOnCushionRoller = New PelviVia.Level2Tile()
        Me.btnCleanerPumpHours = New PelviVia.Level2Tile()
        Me.btnMainDriveMotorHours = New PelviVia.Level2Tile()
        Me.btnBufferBrushHours = New PelviVia.Level2Tile()
        Me.btnMilesOnSqueegee = New PelviVia.Level2Tile()
        Me.btnMilesTraveled = New PelviVia.Level2Tile()
        Me.Header = New PelviVia.Header()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.pnHelp.SuspendLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMilesTraveled
        '
        Me.lblMilesTraveled.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMilesTraveled.BackColor = System.Drawing.Color.Transparent
        Me.lblMilesTraveled.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMilesTraveled.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilesTraveled.ForeColor = System.Drawing.Color.White
        Me.lblMilesTraveled.Location = New System.Drawing.Point(396, 61)
        Me.lblMilesTraveled.Name = "lblMilesTraveled"
        Me.lblMilesTraveled.Size = New System.Drawing.Size(92, 46)
        Me.lblMilesTraveled.TabIndex = 2
        Me.lblMilesTraveled.Text = "0000"
        '
        'lblMilesOnSqueegee
        '
        Me.lblMilesOnSqueegee.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMilesOnSqueegee.BackColor = System.Drawing.Color.Transparent
        Me.lblMilesOnSqueegee.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMilesOnSqueegee.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilesOnSqueegee.ForeColor = System.Drawing.Color.White
        Me.lblMilesOnSqueegee.Location = New System.Drawing.Point(396, 360)
        Me.lblMilesOnSqueegee.Name = "lblMilesOnSqueegee"
        Me.lblMilesOnSqueegee.Size = New System.Drawing.Size(92, 42)
        Me.lblMilesOnSqueegee.TabIndex = 4
        Me.lblMilesOnSqueegee.Text = "0000"
        '
        'lblBufferBrushHours
        '
        Me.lblBufferBrushHours.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBufferBrushHours.BackColor = System.Drawing.Color.Transparent
        Me.lblBufferBrushHours.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBufferBrushHours.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBufferBrushHours.ForeColor = System.Drawing.Color.White
        Me.lblBufferBrushHours.Location = New System.Drawing.Point(396, 124)
        Me.lblBufferBrushHours.Name = "lblBufferBrushHours"
        Me.lblBufferBrushHours.Size = New System.Drawing.Size(92, 42)
        Me.lblBufferBrushHours.TabIndex = 6
        Me.lblBufferBrushHours.Text = "0000"
        '
        'lblMainDriveMotorHours
        '
        Me.lblMainDriveMotorHours.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMainDriveMotorHours.BackColor = System.Drawing.Color.Transparent
        Me.lblMainDriveMotorHours.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMainDriveMotorHours.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainDriveMotorHours.ForeColor = System.Drawing.Color.White
        Me.lblMainDriveMotorHours.Location = New System.Drawing.Point(396, 183)
        Me.lblMainDriveMotorHours.Name = "lblMainDriveMotorHours"
        Me.lblMainDriveMotorHours.Size = New System.Drawing.Size(92, 42)
        Me.lblMainDriveMotorHours.TabIndex = 8
        Me.lblMainDriveMotorHours.Text = "0000"
        '
        'lblCleanerPumpHours
        '
        Me.lblCleanerPumpHours.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCleanerPumpHours.BackColor = System.Drawing.Color.Transparent
        Me.lblCleanerPumpHours.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCleanerPumpHours.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCleanerPumpHours.ForeColor = System.Drawing.Color.White
        Me.lblCleanerPumpHours.Location = New System.Drawing.Point(396, 419)
        Me.lblCleanerPumpHours.Name = "lblCleanerPumpHours"
        Me.lblCleanerPumpHours.Size = New System.Drawing.Size(92, 42)
        Me.lblCleanerPumpHours.TabIndex = 10
        Me.lblCleanerPumpHours.Text = "0000"
        '
        'lblMilesOnCushionRoller
        '
        Me.lblMilesOnCushionRoller.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMilesOnCushionRoller.BackColor = System.Drawing.Color.Transparent
        Me.lblMilesOnCushionRoller.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMilesOnCushionRoller.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMilesOnCushionRoller.ForeColor = System.Drawing.Color.White
        Me.lblMilesOnCushionRoller.Location = New System.Drawing.Point(396, 301)
        Me.lblMilesOnCushionRoller.Name = "lblMilesOnCushionRoller"
        Me.lblMilesOnCushionRoller.Size = New System.Drawing.Size(92, 42)
        Me.lblMilesOnCushionRoller.TabIndex = 12
        Me.lblMilesOnCushionRoller.Text = "0000"
        '
        'lblModeTitle
        '
        Me.lblModeTitle.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblModeTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblModeTitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblModeTitle.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModeTitle.ForeColor = System.Drawing.Color.White
        Me.lblModeTitle.Location = New System.Drawing.Point(559, 4)
        Me.lblModeTitle.Name = "lblModeTitle"
        Me.lblModeTitle.Size = New System.Drawing.Size(451, 53)
        Me.lblModeTitle.TabIndex = 26
        Me.lblModeTitle.Text = "Number Of Lanes In Each Mode"
        Me.lblModeTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDustOnlyValue
        '
        Me.lblDustOnlyValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDustOnlyValue.BackColor = System.Drawing.Color.Transparent
        Me.lblDustOnlyValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDustOnlyValue.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDustOnlyValue.ForeColor = System.Drawing.Color.White
        Me.lblDustOnlyValue.Location = New System.Drawing.Point(918, 242)
        Me.lblDustOnlyValue.Name = "lblDustOnlyValue"
        Me.lblDustOnlyValue.Size = New System.Drawing.Size(92, 42)
        Me.lblDustOnlyValue.TabIndex = 34
        Me.lblDustOnlyValue.Text = "0000"
        '
        'lblCleanOnlyValue
        '
        Me.lblCleanOnlyValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCleanOnlyValue.BackColor = System.Drawing.Color.Transparent
        Me.lblCleanOnlyValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCleanOnlyValue.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCleanOnlyValue.ForeColor = System.Drawing.Color.White
        Me.lblCleanOnlyValue.Location = New System.Drawing.Point(918, 183)
        Me.lblCleanOnlyValue.Name = "lblCleanOnlyValue"
        Me.lblCleanOnlyValue.Size = New System.Drawing.Size(92, 42)
        Me.lblCleanOnlyValue.TabIndex = 32
        Me.lblCleanOnlyValue.Text = "0000"
        '
        'lblOilOnlyValue
        '
        Me.lblOilOnlyValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblOilOnlyValue.BackColor = System.Drawing.Color.Transparent
        Me.lblOilOnlyValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOilOnlyValue.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOilOnlyValue.ForeColor = System.Drawing.Color.White
        Me.lblOilOnlyValue.Location = New System.Drawing.Point(918, 124)
        Me.lblOilOnlyValue.Name = "lblOilOnlyValue"
        Me.lblOilOnlyValue.Size = New System.Drawing.Size(92, 42)
        Me.lblOilOnlyValue.TabIndex = 30
        Me.lblOilOnlyValue.Text = "0000"
        '
        'lblCleanAndOilValue
        '
        Me.lblCleanAndOilValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCleanAndOilValue.BackColor = System.Drawing.Color.Transparent
        Me.lblCleanAndOilValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblCleanAndOilValue.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCleanAndOilValue.ForeColor = System.Drawing.Color.White
        Me.lblCleanAndOilValue.Location = New System.Drawing.Point(918, 61)
        Me.lblCleanAndOilValue.Name = "lblCleanAndOilValue"
        Me.lblCleanAndOilValue.Size = New System.Drawing.Size(92, 46)
        Me.lblCleanAndOilValue.TabIndex = 28
        Me.lblCleanAndOilValue.Text = "0000"
        '
        'pnHelp
        '
        Me.pnHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnHelp.BackColor = System.Drawing.Color.Transparent
        Me.pnHelp.Controls.Add(Me.btnCloseHelp)
        Me.pnHelp.Controls.Add(Me.lblHelp)
        Me.pnHelp.Location = New System.Drawing.Point(516, 61)
        Me.pnHelp.Name = "pnHelp"
        Me.pnHelp.Size = New System.Drawing.Size(504, 598)
        Me.pnHelp.TabIndex = 35
        Me.pnHelp.Visible = False
        '
        'btnCloseHelp
        '
        Me.btnCloseHelp.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseHelp.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseHelp.Appearance.Options.UseBackColor = True
        Me.btnCloseHelp.Appearance.Options.UseFont = True
        Me.btnCloseHelp.Location = New System.Drawing.Point(7, 535)
        Me.btnCloseHelp.Name = "btnCloseHelp"
        Me.btnCloseHelp.Size = New System.Drawing.Size(138, 42)
        Me.btnCloseHelp.TabIndex = 36
        Me.btnCloseHelp.Title = "Close Help"
        '
        'lblHelp
        '
        Me.lblHelp.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHelp.Font = New System.Drawing.Font("Segoe UI Semibold", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblHelp.ForeColor = System.Drawing.Color.White
        Me.lblHelp.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(504, 395)
        Me.lblHelp.TabIndex = 13
        Me.lblHelp.Text = "Label1"
        '
        'lbl7PinDriveMotorHours
        '
        Me.lbl7PinDriveMotorHours.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbl7PinDriveMotorHours.BackColor = System.Drawing.Color.Transparent
        Me.lbl7PinDriveMotorHours.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl7PinDriveMotorHours.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl7PinDriveMotorHours.ForeColor = System.Drawing.Color.White
        Me.lbl7PinDriveMotorHours.Location = New System.Drawing.Point(396, 242)
        Me.lbl7PinDriveMotorHours.Name = "lbl7PinDriveMotorHours"
        Me.lbl7PinDriveMotorHours.Size = New System.Drawing.Size(92, 42)
        Me.lbl7PinDriveMotorHours.TabIndex = 39
        Me.lbl7PinDriveMotorHours.Text = "0000"
        '
        'lblWaterPumpHours
        '
        Me.lblWaterPumpHours.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblWaterPumpHours.BackColor = System.Drawing.Color.Transparent
        Me.lblWaterPumpHours.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWaterPumpHours.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWaterPumpHours.ForeColor = System.Drawing.Color.White
        Me.lblWaterPumpHours.Location = New System.Drawing.Point(396, 478)
        Me.lblWaterPumpHours.Name = "lblWaterPumpHours"
        Me.lblWaterPumpHours.Size = New System.Drawing.Size(92, 42)
        Me.lblWaterPumpHours.TabIndex = 41
        Me.lblWaterPumpHours.Text = "0000"
        '
        'lblAForwardBReverseValue
        '
        Me.lblAForwardBReverseValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAForwardBReverseValue.BackColor = System.Drawing.Color.Transparent
        Me.lblAForwardBReverseValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAForwardBReverseValue.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAForwardBReverseValue.ForeColor = System.Drawing.Color.White
        Me.lblAForwardBReverseValue.Location = New System.Drawing.Point(918, 301)
        Me.lblAForwardBReverseValue.Name = "lblAForwardBReverseValue"
        Me.lblAForwardBReverseValue.Size = New System.Drawing.Size(92, 42)
        Me.lblAForwardBReverseValue.TabIndex = 43
        Me.lblAForwardBReverseValue.Text = "0000"
        '
        'lblBForwardAReverseValue
        '
        Me.lblBForwardAReverseValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBForwardAReverseValue.BackColor = System.Drawing.Color.Transparent
        Me.lblBForwardAReverseValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBForwardAReverseValue.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBForwardAReverseValue.ForeColor = System.Drawing.Color.White
        Me.lblBForwardAReverseValue.Location = New System.Drawing.Point(918, 360)
        Me.lblBForwardAReverseValue.Name = "lblBForwardAReverseValue"
        Me.lblBForwardAReverseValue.Size = New System.Drawing.Size(92, 42)
        Me.lblBForwardAReverseValue.TabIndex = 45
        Me.lblBForwardAReverseValue.Text = "0000"
        '
        'lblOnlyTankAValue
        '
        Me.lblOnlyTankAValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblOnlyTankAValue.BackColor = System.Drawing.Color.Transparent
        Me.lblOnlyTankAValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOnlyTankAValue.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOnlyTankAValue.ForeColor = System.Drawing.Color.White
        Me.lblOnlyTankAValue.Location = New System.Drawing.Point(918, 419)
        Me.lblOnlyTankAValue.Name = "lblOnlyTankAValue"
        Me.lblOnlyTankAValue.Size = New System.Drawing.Size(92, 42)
        Me.lblOnlyTankAValue.TabIndex = 47
        Me.lblOnlyTankAValue.Text = "0000"
        '
        'lblOnlyTankBValue
        '
        Me.lblOnlyTankBValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblOnlyTankBValue.BackColor = System.Drawing.Color.Transparent
        Me.lblOnlyTankBValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOnlyTankBValue.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOnlyTankBValue.ForeColor = System.Drawing.Color.White
        Me.lblOnlyTankBValue.Location = New System.Drawing.Point(918, 478)
        Me.lblOnlyTankBValue.Name = "lblOnlyTankBValue"
        Me.lblOnlyTankBValue.Size = New System.Drawing.Size(92, 42)
        Me.lblOnlyTankBValue.TabIndex = 49
        Me.lblOnlyTankBValue.Text = "0000"
        '
        'lblBothTanksValue
        '
        Me.lblBothTanksValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBothTanksValue.BackColor = System.Drawing.Color.Transparent
        Me.lblBothTanksValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBothTanksValue.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBothTanksValue.ForeColor = System.Drawing.Color.White
        Me.lblBothTanksValue.Location = New System.Drawing.Point(918, 535)
        Me.lblBothTanksValue.Name = "lblBothTanksValue"
        Me.lblBothTanksValue.Size = New System.Drawing.Size(92, 42)
        Me.lblBothTanksValue.TabIndex = 51
        Me.lblBothTanksValue.Text = "0000"
        '
        'lblAlternateTanksValue
        '
        Me.lblAlternateTanksValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAlternateTanksValue.BackColor = System.Drawing.Color.Transparent
        Me.lblAlternateTanksValue.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblAlternateTanksValue.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlternateTanksValue.ForeColor = System.Drawing.Color.White
        Me.lblAlternateTanksValue.Location = New System.Drawing.Point(918, 592)
        Me.lblAlternateTanksValue.Name = "lblAlternateTanksValue"
        Me.lblAlternateTanksValue.Size = New System.Drawing.Size(92, 42)
        Me.lblAlternateTanksValue.TabIndex = 53
        Me.lblAlternateTanksValue.Text = "0000"
        '
        'btnReport
        '
        Me.btnReport.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnReport.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnReport.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReport.Appearance.Options.UseBackColor = True
        Me.btnReport.Appearance.Options.UseFont = True
        Me.btnReport.Location = New System.Drawing.Point(466, 663)
        Me.btnReport.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(152, 47)
        Me.btnReport.TabIndex = 54
        Me.btnReport.Title = "Report"
        '
        'lblAlternateTanks
        '
        Me.lblAlternateTanks.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAlternateTanks.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblAlternateTanks.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlternateTanks.Appearance.Options.UseBackColor = True
        Me.lblAlternateTanks.Appearance.Options.UseFont = True
        Me.lblAlternateTanks.Location = New System.Drawing.Point(559, 592)
        Me.lblAlternateTanks.Name = "lblAlternateTanks"
        Me.lblAlternateTanks.Size = New System.Drawing.Size(355, 42)
        Me.lblAlternateTanks.TabIndex = 52
        Me.lblAlternateTanks.Title = "Alternate Tanks"
        '
        'lblBothTanks
        '
        Me.lblBothTanks.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBothTanks.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblBothTanks.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBothTanks.Appearance.Options.UseBackColor = True
        Me.lblBothTanks.Appearance.Options.UseFont = True
        Me.lblBothTanks.Location = New System.Drawing.Point(559, 535)
        Me.lblBothTanks.Name = "lblBothTanks"
        Me.lblBothTanks.Size = New System.Drawing.Size(355, 42)
        Me.lblBothTanks.TabIndex = 50
        Me.lblBothTanks.Title = "Both Tanks"
        '
        'lblOnlyTankB
        '
        Me.lblOnlyTankB.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblOnlyTankB.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblOnlyTankB.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOnlyTankB.Appearance.Options.UseBackColor = True
        Me.lblOnlyTankB.Appearance.Options.UseFont = True
        Me.lblOnlyTankB.Location = New System.Drawing.Point(559, 478)
        Me.lblOnlyTankB.Name = "lblOnlyTankB"
        Me.lblOnlyTankB.Size = New System.Drawing.Size(355, 42)
        Me.lblOnlyTankB.TabIndex = 48
        Me.lblOnlyTankB.Title = "Only Tank B"
        '
        'lblOnlyTankA
        '
        Me.lblOnlyTankA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblOnlyTankA.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblOnlyTankA.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOnlyTankA.Appearance.Options.UseBackColor = True
        Me.lblOnlyTankA.Appearance.Options.UseFont = True
        Me.lblOnlyTankA.Location = New System.Drawing.Point(559, 419)
        Me.lblOnlyTankA.Name = "lblOnlyTankA"
        Me.lblOnlyTankA.Size = New System.Drawing.Size(355, 42)
        Me.lblOnlyTankA.TabIndex = 46
        Me.lblOnlyTankA.Title = "Only Tank A"
        '
        'lblBForwardAReverse
        '
        Me.lblBForwardAReverse.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBForwardAReverse.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblBForwardAReverse.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBForwardAReverse.Appearance.Options.UseBackColor = True
        Me.lblBForwardAReverse.Appearance.Options.UseFont = True
        Me.lblBForwardAReverse.Location = New System.Drawing.Point(559, 360)
        Me.lblBForwardAReverse.Name = "lblBForwardAReverse"
        Me.lblBForwardAReverse.Size = New System.Drawing.Size(355, 42)
        Me.lblBForwardAReverse.TabIndex = 44
        Me.lblBForwardAReverse.Title = "B Forward A Reverse"
        '
        'lblAForwardBReverse
        '
        Me.lblAForwardBReverse.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAForwardBReverse.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblAForwardBReverse.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAForwardBReverse.Appearance.Options.UseBackColor = True
        Me.lblAForwardBReverse.Appearance.Options.UseFont = True
        Me.lblAForwardBReverse.Location = New System.Drawing.Point(559, 301)
        Me.lblAForwardBReverse.Name = "lblAForwardBReverse"
        Me.lblAForwardBReverse.Size = New System.Drawing.Size(355, 42)
        Me.lblAForwardBReverse.TabIndex = 42
        Me.lblAForwardBReverse.Title = "A Forward B Reverse"
        '
        'btnWaterPumpHours
        '
        Me.btnWaterPumpHours.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnWaterPumpHours.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnWaterPumpHours.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWaterPumpHours.Appearance.Options.UseBackColor = True
        Me.btnWaterPumpHours.Appearance.Options.UseFont = True
        Me.btnWaterPumpHours.Location = New System.Drawing.Point(72, 478)
        Me.btnWaterPumpHours.Name = "btnWaterPumpHours"
        Me.btnWaterPumpHours.Size = New System.Drawing.Size(320, 42)
        Me.btnWaterPumpHours.TabIndex = 40
        Me.btnWaterPumpHours.Title = "Water Pump Hours"
        '
        'btn7PinDriveMotorHours
        '
        Me.btn7PinDriveMotorHours.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn7PinDriveMotorHours.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btn7PinDriveMotorHours.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn7PinDriveMotorHours.Appearance.Options.UseBackColor = True
        Me.btn7PinDriveMotorHours.Appearance.Options.UseFont = True
        Me.btn7PinDriveMotorHours.Location = New System.Drawing.Point(72, 242)
        Me.btn7PinDriveMotorHours.Name = "btn7PinDriveMotorHours"
        Me.btn7PinDriveMotorHours.Size = New System.Drawing.Size(320, 42)
        Me.btn7PinDriveMotorHours.TabIndex = 38
        Me.btn7PinDriveMotorHours.Title = "7 Pin  Drive Motor Hours"
        '
        'btnRead
        '
        Me.btnRead.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRead.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnRead.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRead.Appearance.Options.UseBackColor = True
        Me.btnRead.Appearance.Options.UseFont = True
        Me.btnRead.Location = New System.Drawing.Point(275, 663)
        Me.btnRead.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(152, 47)
        Me.btnRead.TabIndex = 37
        Me.btnRead.Title = "Read History"
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHelp.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.Appearance.Options.UseBackColor = True
        Me.btnHelp.Appearance.Options.UseFont = True
        Me.btnHelp.Location = New System.Drawing.Point(657, 663)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(152, 47)
        Me.btnHelp.TabIndex = 36
        Me.btnHelp.Title = "Help"
        '
        'lblDustOnly
        '
        Me.lblDustOnly.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDustOnly.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblDustOnly.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDustOnly.Appearance.Options.UseBackColor = True
        Me.lblDustOnly.Appearance.Options.UseFont = True
        Me.lblDustOnly.Location = New System.Drawing.Point(559, 242)
        Me.lblDustOnly.Name = "lblDustOnly"
        Me.lblDustOnly.Size = New System.Drawing.Size(355, 42)
        Me.lblDustOnly.TabIndex = 33
        Me.lblDustOnly.Title = "Dust Only"
        '
        'lblCleanOnly
        '
        Me.lblCleanOnly.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCleanOnly.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblCleanOnly.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCleanOnly.Appearance.Options.UseBackColor = True
        Me.lblCleanOnly.Appearance.Options.UseFont = True
        Me.lblCleanOnly.Location = New System.Drawing.Point(559, 183)
        Me.lblCleanOnly.Name = "lblCleanOnly"
        Me.lblCleanOnly.Size = New System.Drawing.Size(355, 42)
        Me.lblCleanOnly.TabIndex = 31
        Me.lblCleanOnly.Title = "Clean Only"
        '
        'lblOilOnly
        '
        Me.lblOilOnly.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblOilOnly.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblOilOnly.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOilOnly.Appearance.Options.UseBackColor = True
        Me.lblOilOnly.Appearance.Options.UseFont = True
        Me.lblOilOnly.Location = New System.Drawing.Point(559, 124)
        Me.lblOilOnly.Name = "lblOilOnly"
        Me.lblOilOnly.Size = New System.Drawing.Size(355, 42)
        Me.lblOilOnly.TabIndex = 29
        Me.lblOilOnly.Title = "Oil Only"
        '
        'lblCleanAndOil
        '
        Me.lblCleanAndOil.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCleanAndOil.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblCleanAndOil.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCleanAndOil.Appearance.Options.UseBackColor = True
        Me.lblCleanAndOil.Appearance.Options.UseFont = True
        Me.lblCleanAndOil.Location = New System.Drawing.Point(559, 61)
        Me.lblCleanAndOil.Name = "lblCleanAndOil"
        Me.lblCleanAndOil.Size = New System.Drawing.Size(355, 46)
        Me.lblCleanAndOil.TabIndex = 27
        Me.lblCleanAndOil.Title = "Clean and Oil"
        '
        'btnMilesOnCushionRoller
        '
        Me.btnMilesOnCushionRoller.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMilesOnCushionRoller.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnMilesOnCushionRoller.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMilesOnCushionRoller.Appearance.Options.UseBackColor = True
        Me.btnMilesOnCushionRoller.Appearance.Options.UseFont = True
        Me.btnMilesOnCushionRoller.Location = New System.Drawing.Point(72, 301)
        Me.btnMilesOnCushionRoller.Name = "btnMilesOnCushionRoller"
        Me.btnMilesOnCushionRoller.Size = New System.Drawing.Size(320, 42)
        Me.btnMilesOnCushionRoller.TabIndex = 11
        Me.btnMilesOnCushionRoller.Title = "Miles On Cushion Roller"
        '
        'btnCleanerPumpHours
        '
        Me.btnCleanerPumpHours.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCleanerPumpHours.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnCleanerPumpHours.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCleanerPumpHours.Appearance.Options.UseBackColor = True
        Me.btnCleanerPumpHours.Appearance.Options.UseFont = True
        Me.btnCleanerPumpHours.Location = New System.Drawing.Point(72, 419)
        Me.btnCleanerPumpHours.Name = "btnCleanerPumpHours"
        Me.btnCleanerPumpHours.Size = New System.Drawing.Size(320, 42)
        Me.btnCleanerPumpHours.TabIndex = 9
        Me.btnCleanerPumpHours.Title = "Cleaner Pump Hours"
        '
        'btnMainDriveMotorHours
        '
        Me.btnMainDriveMotorHours.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMainDriveMotorHours.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnMainDriveMotorHours.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMainDriveMotorHours.Appearance.Options.UseBackColor = True
        Me.btnMainDriveMotorHours.Appearance.Options.UseFont = True
        Me.btnMainDriveMotorHours.Location = New System.Drawing.Point(72, 183)
        Me.btnMainDriveMotorHours.Name = "btnMainDriveMotorHours"
        Me.btnMainDriveMotorHours.Size = New System.Drawing.Size(320, 42)
        Me.btnMainDriveMotorHours.TabIndex = 7
        Me.btnMainDriveMotorHours.Title = "Main Drive Motor Hours"
        '
        'btnBufferBrushHours
        '
        Me.btnBufferBrushHours.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnBufferBrushHours.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBufferBrushHours.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBufferBrushHours.Appearance.Options.UseBackColor = True
        Me.btnBufferBrushHours.Appearance.Options.UseFont = True
        Me.btnBufferBrushHours.Location = New System.Drawing.Point(72, 124)
        Me.btnBufferBrushHours.Name = "btnBufferBrushHours"
        Me.btnBufferBrushHours.Size = New System.Drawing.Size(320, 42)
        Me.btnBufferBrushHours.TabIndex = 5
        Me.btnBufferBrushHours.Title = "Buffer Brush Hours"
        '
        'btnMilesOnSqueegee
        '
        Me.btnMilesOnSqueegee.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMilesOnSqueegee.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnMilesOnSqueegee.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMilesOnSqueegee.Appearance.Options.UseBackColor = True
        Me.btnMilesOnSqueegee.Appearance.Options.UseFont = True
        Me.btnMilesOnSqueegee.Location = New System.Drawing.Point(72, 360)
        Me.btnMilesOnSqueegee.Name = "btnMilesOnSqueegee"
        Me.btnMilesOnSqueegee.Size = New System.Drawing.Size(320, 42)
        Me.btnMilesOnSqueegee.TabIndex = 3
        Me.btnMilesOnSqueegee.Title = "Miles On Squeegee"
        '
        'btnMilesTraveled
        '
        Me.btnMilesTraveled.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMilesTraveled.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnMilesTraveled.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMilesTraveled.Appearance.Options.UseBackColor = True
        Me.btnMilesTraveled.Appearance.Options.UseFont = True
        Me.btnMilesTraveled.Location = New System.Drawing.Point(72, 61)
        Me.btnMilesTraveled.Name = "btnMilesTraveled"
        Me.btnMilesTraveled.Size = New System.Drawing.Size(320, 46)
        Me.btnMilesTraveled.TabIndex = 1
        Me.btnMilesTraveled.Title = "Miles Traveled"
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
        Me.Header.GoToPage = "HISTORY MONITOR"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HeaderForeColor = System.Drawing.Color.White
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 41)
        Me.Header.TabIndex = 0
        Me.Header.Title = "LANES MILES HOURS"
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.btnMilesTraveled)
        Me.C1Sizer1.Controls.Add(Me.pnHelp)
        Me.C1Sizer1.Controls.Add(Me.lblMilesTraveled)
        Me.C1Sizer1.Controls.Add(Me.btnReport)
        Me.C1Sizer1.Controls.Add(Me.btnMilesOnSqueegee)
        Me.C1Sizer1.Controls.Add(Me.lblAlternateTanksValue)
        Me.C1Sizer1.Controls.Add(Me.lblMilesOnSqueegee)
        Me.C1Sizer1.Controls.Add(Me.lblAlternateTanks)
        Me.C1Sizer1.Controls.Add(Me.btnBufferBrushHours)
        Me.C1Sizer1.Controls.Add(Me.lblBothTanksValue)
        Me.C1Sizer1.Controls.Add(Me.lblBufferBrushHours)
        Me.C1Sizer1.Controls.Add(Me.lblBothTanks)
        Me.C1Sizer1.Controls.Add(Me.btnMainDriveMotorHours)
        Me.C1Sizer1.Controls.Add(Me.lblOnlyTankBValue)
        Me.C1Sizer1.Controls.Add(Me.lblMainDriveMotorHours)
        Me.C1Sizer1.Controls.Add(Me.lblOnlyTankB)
        Me.C1Sizer1.Controls.Add(Me.btnCleanerPumpHours)
        Me.C1Sizer1.Controls.Add(Me.lblOnlyTankAValue)
        Me.C1Sizer1.Controls.Add(Me.lblCleanerPumpHours)
        Me.C1Sizer1.Controls.Add(Me.lblOnlyTankA)
        Me.C1Sizer1.Controls.Add(Me.btnMilesOnCushionRoller)
        Me.C1Sizer1.Controls.Add(Me.lblBForwardAReverseValue)
        Me.C1Sizer1.Controls.Add(Me.lblMilesOnCushionRoller)
        Me.C1Sizer1.Controls.Add(Me.lblBForwardAReverse)
        Me.C1Sizer1.Controls.Add(Me.lblModeTitle)
        Me.C1Sizer1.Controls.Add(Me.lblAForwardBReverseValue)
        Me.C1Sizer1.Controls.Add(Me.lblCleanAndOil)
        Me.C1Sizer1.Controls.Add(Me.lblAForwardBReverse)
        Me.C1Sizer1.Controls.Add(Me.lblCleanAndOilValue)
        Me.C1Sizer1.Controls.Add(Me.lblWaterPumpHours)
        Me.C1Sizer1.Controls.Add(Me.lblOilOnly)
        Me.C1Sizer1.Controls.Add(Me.btnWaterPumpHours)
        Me.C1Sizer1.Controls.Add(Me.lblOilOnlyValue)
        Me.C1Sizer1.Controls.Add(Me.lbl7PinDriveMotorHours)
        Me.C1Sizer1.Controls.Add(Me.lblCleanOnly)
        Me.C1Sizer1.Controls.Add(Me.btn7PinDriveMotorHours)
        Me.C1Sizer1.Controls.Add(Me.lblCleanOnlyValue)
        Me.C1Sizer1.Controls.Add(Me.btnRead)
        Me.C1Sizer1.Controls.Add(Me.lblDustOnly)
        Me.C1Sizer1.Controls.Add(Me.btnHelp)
        Me.C1Sizer1.Controls.Add(Me.lblDustOnlyValue)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 55
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pLanesMilesHours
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
        Me.Name = "pLanesMilesHours"
        Me.Size = New System.Drawing.Size(1024, 768)
        Me.pnHelp.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Header As Header
    Friend WithEvents btnMilesTraveled As Level2Tile
    Friend WithEvents lblMilesTraveled As System.Windows.Forms.Label
    Friend WithEvents lblMilesOnSqueegee As System.Windows.Forms.Label
    Friend WithEvents btnMilesOnSqueegee As Level2Tile
    Friend WithEvents lblBufferBrushHours As System.Windows.Forms.Label
    Friend WithEvents btnBufferBrushHours As Level2Tile
    Friend WithEvents lblMainDriveMotorHours As System.Windows.Forms.Label
    Friend WithEvents btnMainDriveMotorHours As Level2Tile
    Friend WithEvents lblCleanerPumpHours As System.Windows.Forms.Label
    Friend WithEvents btnCleanerPumpHours As Level2Tile
    Friend WithEvents lblMilesOnCushionRoller As System.Windows.Forms.Label
    Friend WithEvents btnMilesOnCushionRoller As Level2Tile
    Friend WithEvents lblModeTitle As System.Windows.Forms.Label
    Friend WithEvents lblDustOnlyValue As System.Windows.Forms.Label
    Friend WithEvents lblDustOnly As Level2Tile
    Friend WithEvents lblCleanOnlyValue As System.Windows.Forms.Label
    Friend WithEvents lblCleanOnly As Level2Tile
    Friend WithEvents lblOilOnlyValue As System.Windows.Forms.Label
    Friend WithEvents lblOilOnly As Level2Tile
    Friend WithEvents lblCleanAndOilValue As System.Windows.Forms.Label
    Friend WithEvents lblCleanAndOil As Level2Tile
    Friend WithEvents pnHelp As System.Windows.Forms.Panel
    Friend WithEvents btnCloseHelp As Level2Tile
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents btnHelp As Level2Tile
    Friend WithEvents btnRead As Level2Tile
    Friend WithEvents lbl7PinDriveMotorHours As System.Windows.Forms.Label
    Friend WithEvents btn7PinDriveMotorHours As Level2Tile
    Friend WithEvents lblWaterPumpHours As System.Windows.Forms.Label
    Friend WithEvents btnWaterPumpHours As Level2Tile
    Friend WithEvents lblAForwardBReverseValue As System.Windows.Forms.Label
    Friend WithEvents lblAForwardBReverse As Level2Tile
    Friend WithEvents lblBForwardAReverseValue As System.Windows.Forms.Label
    Friend WithEvents lblBForwardAReverse As Level2Tile
    Friend WithEvents lblOnlyTankAValue As System.Windows.Forms.Label
    Friend WithEvents lblOnlyTankA As Level2Tile
    Friend WithEvents lblOnlyTankBValue As System.Windows.Forms.Label
    Friend WithEvents lblOnlyTankB As Level2Tile
    Friend WithEvents lblBothTanksValue As System.Windows.Forms.Label
    Friend WithEvents lblBothTanks As Level2Tile
    Friend WithEvents lblAlternateTanksValue As System.Windows.Forms.Label
    Friend WithEvents lblAlternateTanks As Level2Tile
    Friend WithEvents btnReport As Level2Tile
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer

End Class
