<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pWalkSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pWalkSettings))
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.btnAdvancedAdjustments = New PelviVia.Level2Tile()
        Me.lblGlobalSkippingAdjustments = New PelviVia.Level2Tile()
        Me.lblCustomSkipping = New PelviVia.Level2Tile()
        Me.lblStandardSkipping = New PelviVia.Level2Tile()
        Me.Header = New PelviVia.Header()
        Me.lblConnection = New System.Windows.Forms.Label()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHelp
        '
        Me.lblHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.White
        Me.lblHelp.Location = New System.Drawing.Point(108, 506)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(819, 167)
        Me.lblHelp.TabIndex = 30
        Me.lblHelp.Text = "Label1"
        '
        'lblUser
        '
        Me.lblUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUser.BackColor = System.Drawing.Color.Transparent
        Me.lblUser.Font = New System.Drawing.Font("Segoe UI Semibold", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblUser.ForeColor = System.Drawing.Color.White
        Me.lblUser.Location = New System.Drawing.Point(893, 44)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(128, 39)
        Me.lblUser.TabIndex = 52
        Me.lblUser.Text = "User"
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAdvancedAdjustments
        '
        Me.btnAdvancedAdjustments.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnAdvancedAdjustments.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnAdvancedAdjustments.Appearance.Options.UseBackColor = True
        Me.btnAdvancedAdjustments.Location = New System.Drawing.Point(348, 282)
        Me.btnAdvancedAdjustments.Name = "btnAdvancedAdjustments"
        Me.btnAdvancedAdjustments.Size = New System.Drawing.Size(322, 117)
        Me.btnAdvancedAdjustments.TabIndex = 4
        Me.btnAdvancedAdjustments.Title = "Super Advanced Skipping"
        '
        'lblGlobalSkippingAdjustments
        '
        Me.lblGlobalSkippingAdjustments.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblGlobalSkippingAdjustments.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblGlobalSkippingAdjustments.Appearance.Options.UseBackColor = True
        Me.lblGlobalSkippingAdjustments.Location = New System.Drawing.Point(674, 111)
        Me.lblGlobalSkippingAdjustments.Name = "lblGlobalSkippingAdjustments"
        Me.lblGlobalSkippingAdjustments.Size = New System.Drawing.Size(315, 117)
        Me.lblGlobalSkippingAdjustments.TabIndex = 3
        Me.lblGlobalSkippingAdjustments.Title = "Global Skipping"
        '
        'lblCustomSkipping
        '
        Me.lblCustomSkipping.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCustomSkipping.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblCustomSkipping.Appearance.Options.UseBackColor = True
        Me.lblCustomSkipping.Location = New System.Drawing.Point(348, 111)
        Me.lblCustomSkipping.Name = "lblCustomSkipping"
        Me.lblCustomSkipping.Size = New System.Drawing.Size(322, 117)
        Me.lblCustomSkipping.TabIndex = 2
        Me.lblCustomSkipping.Title = "Custom Skipping"
        '
        'lblStandardSkipping
        '
        Me.lblStandardSkipping.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStandardSkipping.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblStandardSkipping.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStandardSkipping.Appearance.Options.UseBackColor = True
        Me.lblStandardSkipping.Appearance.Options.UseFont = True
        Me.lblStandardSkipping.Location = New System.Drawing.Point(26, 111)
        Me.lblStandardSkipping.Name = "lblStandardSkipping"
        Me.lblStandardSkipping.Size = New System.Drawing.Size(318, 117)
        Me.lblStandardSkipping.TabIndex = 1
        Me.lblStandardSkipping.Title = "Standard Skipping"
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
        Me.Header.Title = "WALK SETTINGS"
        '
        'lblConnection
        '
        Me.lblConnection.AutoSize = True
        Me.lblConnection.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblConnection.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold)
        Me.lblConnection.ForeColor = System.Drawing.Color.White
        Me.lblConnection.Location = New System.Drawing.Point(192, 39)
        Me.lblConnection.Name = "lblConnection"
        Me.lblConnection.Size = New System.Drawing.Size(638, 30)
        Me.lblConnection.TabIndex = 70
        Me.lblConnection.Text = "All of these screens require a live connection to the  lane machine"
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.lblStandardSkipping)
        Me.C1Sizer1.Controls.Add(Me.lblConnection)
        Me.C1Sizer1.Controls.Add(Me.lblCustomSkipping)
        Me.C1Sizer1.Controls.Add(Me.lblGlobalSkippingAdjustments)
        Me.C1Sizer1.Controls.Add(Me.lblHelp)
        Me.C1Sizer1.Controls.Add(Me.btnAdvancedAdjustments)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 71
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pWalkSettings
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_2nd_level_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.C1Sizer1)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "pWalkSettings"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.C1Sizer1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Header As Header
    Friend WithEvents lblStandardSkipping As Level2Tile
    Friend WithEvents lblCustomSkipping As Level2Tile
    Friend WithEvents lblGlobalSkippingAdjustments As Level2Tile
    Friend WithEvents btnAdvancedAdjustments As Level2Tile
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblConnection As System.Windows.Forms.Label
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer

End Class
