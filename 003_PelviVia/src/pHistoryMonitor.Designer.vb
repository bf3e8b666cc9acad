<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pHistoryMonitor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pHistoryMonitor))
        Me.Header = New PelviVia.Header()
        Me.lblMachineErrors = New PelviVia.Level2Tile()
        Me.lblRunTime = New PelviVia.Level2Tile()
        Me.lblOperatingHistory = New PelviVia.Level2Tile()
        Me.lblBatteryUsage = New PelviVia.Level2Tile()
        Me.lblOilValveTime = New PelviVia.Level2Tile()
        Me.lblLanesMilesHours = New PelviVia.Level2Tile()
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
        Me.Header.GoToPage = "SETTINGS"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HeaderForeColor = System.Drawing.Color.White
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 41)
        Me.Header.TabIndex = 0
        Me.Header.Title = "HISTORY MONITOR"
        '
        'lblMachineErrors
        '
        Me.lblMachineErrors.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMachineErrors.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblMachineErrors.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMachineErrors.Appearance.Options.UseBackColor = True
        Me.lblMachineErrors.Appearance.Options.UseFont = True
        Me.lblMachineErrors.Location = New System.Drawing.Point(180, 95)
        Me.lblMachineErrors.Name = "lblMachineErrors"
        Me.lblMachineErrors.Size = New System.Drawing.Size(259, 117)
        Me.lblMachineErrors.TabIndex = 2
        Me.lblMachineErrors.Title = "Machine Errors"
        '
        'lblRunTime
        '
        Me.lblRunTime.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRunTime.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblRunTime.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRunTime.Appearance.Options.UseBackColor = True
        Me.lblRunTime.Appearance.Options.UseFont = True
        Me.lblRunTime.Location = New System.Drawing.Point(100, 500)
        Me.lblRunTime.Name = "lblRunTime"
        Me.lblRunTime.Size = New System.Drawing.Size(259, 117)
        Me.lblRunTime.TabIndex = 3
        Me.lblRunTime.Title = "Run Time"
        Me.lblRunTime.Visible = False
        '
        'lblOperatingHistory
        '
        Me.lblOperatingHistory.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblOperatingHistory.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblOperatingHistory.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperatingHistory.Appearance.Options.UseBackColor = True
        Me.lblOperatingHistory.Appearance.Options.UseFont = True
        Me.lblOperatingHistory.Location = New System.Drawing.Point(604, 307)
        Me.lblOperatingHistory.Name = "lblOperatingHistory"
        Me.lblOperatingHistory.Size = New System.Drawing.Size(259, 117)
        Me.lblOperatingHistory.TabIndex = 4
        Me.lblOperatingHistory.Title = "Operating History"
        '
        'lblBatteryUsage
        '
        Me.lblBatteryUsage.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBatteryUsage.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblBatteryUsage.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBatteryUsage.Appearance.Options.UseBackColor = True
        Me.lblBatteryUsage.Appearance.Options.UseFont = True
        Me.lblBatteryUsage.Location = New System.Drawing.Point(604, 95)
        Me.lblBatteryUsage.Name = "lblBatteryUsage"
        Me.lblBatteryUsage.Size = New System.Drawing.Size(259, 117)
        Me.lblBatteryUsage.TabIndex = 5
        Me.lblBatteryUsage.Title = "Battery Usage"
        '
        'lblOilValveTime
        '
        Me.lblOilValveTime.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblOilValveTime.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblOilValveTime.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOilValveTime.Appearance.Options.UseBackColor = True
        Me.lblOilValveTime.Appearance.Options.UseFont = True
        Me.lblOilValveTime.Location = New System.Drawing.Point(418, 500)
        Me.lblOilValveTime.Name = "lblOilValveTime"
        Me.lblOilValveTime.Size = New System.Drawing.Size(259, 117)
        Me.lblOilValveTime.TabIndex = 6
        Me.lblOilValveTime.Title = "Oil Valve Time"
        Me.lblOilValveTime.Visible = False
        '
        'lblLanesMilesHours
        '
        Me.lblLanesMilesHours.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLanesMilesHours.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblLanesMilesHours.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLanesMilesHours.Appearance.Options.UseBackColor = True
        Me.lblLanesMilesHours.Appearance.Options.UseFont = True
        Me.lblLanesMilesHours.Location = New System.Drawing.Point(180, 307)
        Me.lblLanesMilesHours.Name = "lblLanesMilesHours"
        Me.lblLanesMilesHours.Size = New System.Drawing.Size(259, 117)
        Me.lblLanesMilesHours.TabIndex = 7
        Me.lblLanesMilesHours.Title = "Lanes Miles Hours"
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.lblLanesMilesHours)
        Me.C1Sizer1.Controls.Add(Me.lblMachineErrors)
        Me.C1Sizer1.Controls.Add(Me.lblOilValveTime)
        Me.C1Sizer1.Controls.Add(Me.lblRunTime)
        Me.C1Sizer1.Controls.Add(Me.lblBatteryUsage)
        Me.C1Sizer1.Controls.Add(Me.lblOperatingHistory)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 8
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pHistoryMonitor
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.ForeColor = System.Drawing.Color.White
        Me.Appearance.Options.UseFont = True
        Me.Appearance.Options.UseForeColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.C1Sizer1)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "pHistoryMonitor"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header As PelviVia.Header
    Friend WithEvents lblMachineErrors As Level2Tile
    Friend WithEvents lblRunTime As Level2Tile
    Friend WithEvents lblOperatingHistory As Level2Tile
    Friend WithEvents lblBatteryUsage As Level2Tile
    Friend WithEvents lblOilValveTime As Level2Tile
    Friend WithEvents lblLanesMilesHours As Level2Tile
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
End Class
