<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pSettings))
        Me.Header = New PelviVia.Header()
        Me.lblBradatixSettings = New PelviVia.Level2Tile()
        Me.lblWalkSettings = New PelviVia.Level2Tile()
        Me.lblHistoryMonitor = New PelviVia.Level2Tile()
        Me.btnClock = New PelviVia.Level2Tile()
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
        Me.Header.GoToPage = "HOME"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HeaderForeColor = System.Drawing.Color.White
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 41)
        Me.Header.TabIndex = 0
        Me.Header.Title = "SETTINGS"
        '
        'lblBradatixSettings
        '
        Me.lblBradatixSettings.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBradatixSettings.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblBradatixSettings.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBradatixSettings.Appearance.Options.UseBackColor = True
        Me.lblBradatixSettings.Appearance.Options.UseFont = True
        Me.lblBradatixSettings.Location = New System.Drawing.Point(163, 166)
        Me.lblBradatixSettings.Name = "lblBradatixSettings"
        Me.lblBradatixSettings.Size = New System.Drawing.Size(259, 117)
        Me.lblBradatixSettings.TabIndex = 1
        Me.lblBradatixSettings.Title = "BRADATIX Settings"
        '
        'lblWalkSettings
        '
        Me.lblWalkSettings.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblWalkSettings.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblWalkSettings.Appearance.Options.UseBackColor = True
        Me.lblWalkSettings.Location = New System.Drawing.Point(582, 166)
        Me.lblWalkSettings.Name = "lblWalkSettings"
        Me.lblWalkSettings.Size = New System.Drawing.Size(259, 117)
        Me.lblWalkSettings.TabIndex = 2
        Me.lblWalkSettings.Title = "Walking Settings"
        '
        'lblHistoryMonitor
        '
        Me.lblHistoryMonitor.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHistoryMonitor.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblHistoryMonitor.Appearance.Options.UseBackColor = True
        Me.lblHistoryMonitor.Location = New System.Drawing.Point(582, 385)
        Me.lblHistoryMonitor.Name = "lblHistoryMonitor"
        Me.lblHistoryMonitor.Size = New System.Drawing.Size(259, 117)
        Me.lblHistoryMonitor.TabIndex = 3
        Me.lblHistoryMonitor.Title = "History Monitor"
        '
        'btnClock
        '
        Me.btnClock.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnClock.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClock.Appearance.Options.UseBackColor = True
        Me.btnClock.Location = New System.Drawing.Point(163, 385)
        Me.btnClock.Name = "btnClock"
        Me.btnClock.Size = New System.Drawing.Size(259, 117)
        Me.btnClock.TabIndex = 4
        Me.btnClock.Title = "Clock"
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.lblHistoryMonitor)
        Me.C1Sizer1.Controls.Add(Me.btnClock)
        Me.C1Sizer1.Controls.Add(Me.lblBradatixSettings)
        Me.C1Sizer1.Controls.Add(Me.lblWalkSettings)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 5
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pSettings
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.PelviVia.My.Resources.Resources._1366_2nd_level_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.C1Sizer1)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "pSettings"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Header As PelviVia.Header
    Friend WithEvents lblBradatixSettings As Level2Tile
    Friend WithEvents lblWalkSettings As Level2Tile
    Friend WithEvents lblHistoryMonitor As Level2Tile
    Friend WithEvents btnClock As Level2Tile
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
End Class
