<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pOilPatterns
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pOilPatterns))
        Me.lblPatternDesign = New PelviVia.Level2Tile()
        Me.Header = New PelviVia.Header()
        Me.lbl7DayPlanner = New PelviVia.Level2Tile()
        Me.lblPatternLibrary = New PelviVia.Level2Tile()
        Me.lblPatternDownloadHistory = New PelviVia.Level2Tile()
        Me.lblPatternGlobalSettings = New PelviVia.Level2Tile()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPatternDesign
        '
        Me.lblPatternDesign.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPatternDesign.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblPatternDesign.Appearance.Options.UseBackColor = True
        Me.lblPatternDesign.Location = New System.Drawing.Point(194, 179)
        Me.lblPatternDesign.Name = "lblPatternDesign"
        Me.lblPatternDesign.Size = New System.Drawing.Size(582, 100)
        Me.lblPatternDesign.TabIndex = 11
        Me.lblPatternDesign.Title = "Pattern Design"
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
        Me.Header.TabIndex = 1
        Me.Header.Title = "OIL PATTERNS"
        '
        'lbl7DayPlanner
        '
        Me.lbl7DayPlanner.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbl7DayPlanner.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lbl7DayPlanner.Appearance.Options.UseBackColor = True
        Me.lbl7DayPlanner.Location = New System.Drawing.Point(194, 283)
        Me.lbl7DayPlanner.Name = "lbl7DayPlanner"
        Me.lbl7DayPlanner.Size = New System.Drawing.Size(288, 102)
        Me.lbl7DayPlanner.TabIndex = 12
        Me.lbl7DayPlanner.Title = "7 Day Planner"
        '
        'lblPatternLibrary
        '
        Me.lblPatternLibrary.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPatternLibrary.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblPatternLibrary.Appearance.Options.UseBackColor = True
        Me.lblPatternLibrary.Location = New System.Drawing.Point(486, 283)
        Me.lblPatternLibrary.Name = "lblPatternLibrary"
        Me.lblPatternLibrary.Size = New System.Drawing.Size(290, 102)
        Me.lblPatternLibrary.TabIndex = 13
        Me.lblPatternLibrary.Title = "Pattern Library"
        '
        'lblPatternDownloadHistory
        '
        Me.lblPatternDownloadHistory.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPatternDownloadHistory.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblPatternDownloadHistory.Appearance.Options.UseBackColor = True
        Me.lblPatternDownloadHistory.Location = New System.Drawing.Point(194, 492)
        Me.lblPatternDownloadHistory.Name = "lblPatternDownloadHistory"
        Me.lblPatternDownloadHistory.Size = New System.Drawing.Size(288, 100)
        Me.lblPatternDownloadHistory.TabIndex = 14
        Me.lblPatternDownloadHistory.Title = "Pattern Download History"
        '
        'lblPatternGlobalSettings
        '
        Me.lblPatternGlobalSettings.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPatternGlobalSettings.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblPatternGlobalSettings.Appearance.Options.UseBackColor = True
        Me.lblPatternGlobalSettings.Location = New System.Drawing.Point(486, 492)
        Me.lblPatternGlobalSettings.Name = "lblPatternGlobalSettings"
        Me.lblPatternGlobalSettings.Size = New System.Drawing.Size(290, 100)
        Me.lblPatternGlobalSettings.TabIndex = 15
        Me.lblPatternGlobalSettings.Title = "Pattern Global Settings"
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.lblPatternDesign)
        Me.C1Sizer1.Controls.Add(Me.lblPatternGlobalSettings)
        Me.C1Sizer1.Controls.Add(Me.lbl7DayPlanner)
        Me.C1Sizer1.Controls.Add(Me.lblPatternDownloadHistory)
        Me.C1Sizer1.Controls.Add(Me.lblPatternLibrary)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 16
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pOilPatterns
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_2nd_level_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.C1Sizer1)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "pOilPatterns"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header As PelviVia.Header
    Friend WithEvents lblPatternDesign As PelviVia.Level2Tile
    Friend WithEvents lbl7DayPlanner As PelviVia.Level2Tile
    Friend WithEvents lblPatternLibrary As PelviVia.Level2Tile
    Friend WithEvents lblPatternDownloadHistory As PelviVia.Level2Tile
    Friend WithEvents lblPatternGlobalSettings As PelviVia.Level2Tile
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer

End Class
