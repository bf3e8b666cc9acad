<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pMain))
        Me.pnAdds = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMachine = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UpdateController1 = New Kjs.AppLife.Update.Controller.UpdateController(Me.components)
        Me.lblApplicationVersion = New System.Windows.Forms.LinkLabel()
        Me.lblThoughtwareAlert = New System.Windows.Forms.Label()
        Me.lblExit = New PelviVia.MainPicLabel()
        Me.lblSettings = New PelviVia.MainPicLabel()
        Me.lblLibrary = New PelviVia.MainPicLabel()
        Me.lblTools = New PelviVia.MainPicLabel()
        Me.lblOilPatterns = New PelviVia.MainPicLabel()
        Me.lblPatternLibrary = New PelviVia.MainPicLabel()
        Me.lblPatternDesign = New PelviVia.MainPicLabel()
        Me.lbl7DayPlanner = New PelviVia.MainPicLabel()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.Header = New PelviVia.Header()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnAdds
        '
        Me.pnAdds.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnAdds.BackgroundImage = Global.PelviVia.My.Resources.Resources.tilebanner_fire
        Me.pnAdds.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnAdds.Location = New System.Drawing.Point(694, 338)
        Me.pnAdds.Name = "pnAdds"
        Me.pnAdds.Size = New System.Drawing.Size(158, 359)
        Me.pnAdds.TabIndex = 27
        Me.pnAdds.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(476, 603)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 15)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Set Up for:"
        '
        'lblMachine
        '
        Me.lblMachine.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMachine.AutoSize = True
        Me.lblMachine.BackColor = System.Drawing.Color.Transparent
        Me.lblMachine.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMachine.ForeColor = System.Drawing.Color.White
        Me.lblMachine.Location = New System.Drawing.Point(434, 618)
        Me.lblMachine.Name = "lblMachine"
        Me.lblMachine.Size = New System.Drawing.Size(151, 37)
        Me.lblMachine.TabIndex = 17
        Me.lblMachine.Text = "Walker Flex"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Light", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(125, 143)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(375, 65)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Welcome to BRADATIX"
        '
        'Timer1
        '
        Me.Timer1.Interval = 2500
        '
        'UpdateController1
        '
        Me.UpdateController1.ApplicationId = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.UpdateController1.BypassProxyOnLocal = True
        Me.UpdateController1.PublicKeyToken = resources.GetString("UpdateController1.PublicKeyToken")
        Me.UpdateController1.UpdateLocation = "ftp://ftp.updates.example/kosipro2010/flex"
        Me.UpdateController1.UseHostAssemblyVersion = True
        '
        'lblApplicationVersion
        '
        Me.lblApplicationVersion.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblApplicationVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblApplicationVersion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApplicationVersion.LinkColor = System.Drawing.Color.White
        Me.lblApplicationVersion.Location = New System.Drawing.Point(856, 549)
        Me.lblApplicationVersion.Name = "lblApplicationVersion"
        Me.lblApplicationVersion.Size = New System.Drawing.Size(148, 31)
        Me.lblApplicationVersion.TabIndex = 57
        Me.lblApplicationVersion.TabStop = True
        Me.lblApplicationVersion.Text = "LinkLabel1"
        Me.lblApplicationVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblThoughtwareAlert
        '
        Me.lblThoughtwareAlert.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblThoughtwareAlert.BackColor = System.Drawing.Color.Transparent
        Me.lblThoughtwareAlert.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThoughtwareAlert.ForeColor = System.Drawing.Color.White
        Me.lblThoughtwareAlert.Location = New System.Drawing.Point(373, 505)
        Me.lblThoughtwareAlert.Name = "lblThoughtwareAlert"
        Me.lblThoughtwareAlert.Size = New System.Drawing.Size(267, 94)
        Me.lblThoughtwareAlert.TabIndex = 58
        Me.lblThoughtwareAlert.Text = "Alert"
        Me.lblThoughtwareAlert.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblThoughtwareAlert.Visible = False
        '
        'lblExit
        '
        Me.lblExit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblExit.BackColor = System.Drawing.Color.Transparent
        Me.lblExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lblExit.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExit.Location = New System.Drawing.Point(856, 584)
        Me.lblExit.Name = "lblExit"
        Me.lblExit.Padding = New System.Windows.Forms.Padding(3)
        Me.lblExit.Picture = CType(resources.GetObject("lblExit.Picture"), System.Drawing.Image)
        Me.lblExit.Size = New System.Drawing.Size(159, 113)
        Me.lblExit.TabIndex = 26
        Me.lblExit.Title = "Exit"
        Me.lblExit.TitleForColor = System.Drawing.Color.Black
        '
        'lblSettings
        '
        Me.lblSettings.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSettings.BackColor = System.Drawing.Color.Transparent
        Me.lblSettings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lblSettings.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSettings.Location = New System.Drawing.Point(170, 584)
        Me.lblSettings.Name = "lblSettings"
        Me.lblSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.lblSettings.Picture = CType(resources.GetObject("lblSettings.Picture"), System.Drawing.Image)
        Me.lblSettings.Size = New System.Drawing.Size(155, 113)
        Me.lblSettings.TabIndex = 25
        Me.lblSettings.Title = "Settings"
        Me.lblSettings.TitleForColor = System.Drawing.Color.Black
        '
        'lblLibrary
        '
        Me.lblLibrary.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLibrary.BackColor = System.Drawing.Color.Transparent
        Me.lblLibrary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lblLibrary.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLibrary.Location = New System.Drawing.Point(4, 584)
        Me.lblLibrary.Name = "lblLibrary"
        Me.lblLibrary.Padding = New System.Windows.Forms.Padding(3)
        Me.lblLibrary.Picture = CType(resources.GetObject("lblLibrary.Picture"), System.Drawing.Image)
        Me.lblLibrary.Size = New System.Drawing.Size(162, 113)
        Me.lblLibrary.TabIndex = 24
        Me.lblLibrary.Title = "Library"
        Me.lblLibrary.TitleForColor = System.Drawing.Color.Black
        '
        'lblTools
        '
        Me.lblTools.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTools.BackColor = System.Drawing.Color.Transparent
        Me.lblTools.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lblTools.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTools.Location = New System.Drawing.Point(170, 471)
        Me.lblTools.Name = "lblTools"
        Me.lblTools.Padding = New System.Windows.Forms.Padding(3)
        Me.lblTools.Picture = CType(resources.GetObject("lblTools.Picture"), System.Drawing.Image)
        Me.lblTools.Size = New System.Drawing.Size(155, 109)
        Me.lblTools.TabIndex = 23
        Me.lblTools.Title = "Tools"
        Me.lblTools.TitleForColor = System.Drawing.Color.Black
        '
        'lblOilPatterns
        '
        Me.lblOilPatterns.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblOilPatterns.BackColor = System.Drawing.Color.Transparent
        Me.lblOilPatterns.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lblOilPatterns.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOilPatterns.Location = New System.Drawing.Point(4, 471)
        Me.lblOilPatterns.Name = "lblOilPatterns"
        Me.lblOilPatterns.Padding = New System.Windows.Forms.Padding(3)
        Me.lblOilPatterns.Picture = CType(resources.GetObject("lblOilPatterns.Picture"), System.Drawing.Image)
        Me.lblOilPatterns.Size = New System.Drawing.Size(162, 109)
        Me.lblOilPatterns.TabIndex = 22
        Me.lblOilPatterns.Title = "Oil Patterns"
        Me.lblOilPatterns.TitleForColor = System.Drawing.Color.Black
        '
        'lblPatternLibrary
        '
        Me.lblPatternLibrary.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPatternLibrary.BackColor = System.Drawing.Color.Transparent
        Me.lblPatternLibrary.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lblPatternLibrary.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatternLibrary.Location = New System.Drawing.Point(329, 338)
        Me.lblPatternLibrary.Name = "lblPatternLibrary"
        Me.lblPatternLibrary.Padding = New System.Windows.Forms.Padding(3)
        Me.lblPatternLibrary.Picture = Global.PelviVia.My.Resources.Resources.tile_patternlibrary_b
        Me.lblPatternLibrary.Size = New System.Drawing.Size(328, 113)
        Me.lblPatternLibrary.TabIndex = 21
        Me.lblPatternLibrary.Title = "Pattern Library"
        Me.lblPatternLibrary.TitleForColor = System.Drawing.Color.White
        '
        'lblPatternDesign
        '
        Me.lblPatternDesign.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPatternDesign.BackColor = System.Drawing.Color.Transparent
        Me.lblPatternDesign.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lblPatternDesign.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatternDesign.Location = New System.Drawing.Point(525, 100)
        Me.lblPatternDesign.Name = "lblPatternDesign"
        Me.lblPatternDesign.Padding = New System.Windows.Forms.Padding(3)
        Me.lblPatternDesign.Picture = Global.PelviVia.My.Resources.Resources.tile_patterndesign_b
        Me.lblPatternDesign.Size = New System.Drawing.Size(327, 234)
        Me.lblPatternDesign.TabIndex = 20
        Me.lblPatternDesign.Title = "Pattern Design"
        Me.lblPatternDesign.TitleForColor = System.Drawing.Color.White
        '
        'lbl7DayPlanner
        '
        Me.lbl7DayPlanner.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbl7DayPlanner.BackColor = System.Drawing.Color.Transparent
        Me.lbl7DayPlanner.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lbl7DayPlanner.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl7DayPlanner.Location = New System.Drawing.Point(197, 223)
        Me.lbl7DayPlanner.Name = "lbl7DayPlanner"
        Me.lbl7DayPlanner.Padding = New System.Windows.Forms.Padding(3)
        Me.lbl7DayPlanner.Picture = Global.PelviVia.My.Resources.Resources.tile_7day_b
        Me.lbl7DayPlanner.Size = New System.Drawing.Size(324, 111)
        Me.lbl7DayPlanner.TabIndex = 19
        Me.lbl7DayPlanner.Title = "7 Day Planner"
        Me.lbl7DayPlanner.TitleForColor = System.Drawing.Color.White
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.lbl7DayPlanner)
        Me.C1Sizer1.Controls.Add(Me.Label1)
        Me.C1Sizer1.Controls.Add(Me.lblThoughtwareAlert)
        Me.C1Sizer1.Controls.Add(Me.lblMachine)
        Me.C1Sizer1.Controls.Add(Me.lblApplicationVersion)
        Me.C1Sizer1.Controls.Add(Me.Label2)
        Me.C1Sizer1.Controls.Add(Me.pnAdds)
        Me.C1Sizer1.Controls.Add(Me.lblPatternDesign)
        Me.C1Sizer1.Controls.Add(Me.lblExit)
        Me.C1Sizer1.Controls.Add(Me.lblPatternLibrary)
        Me.C1Sizer1.Controls.Add(Me.lblSettings)
        Me.C1Sizer1.Controls.Add(Me.lblOilPatterns)
        Me.C1Sizer1.Controls.Add(Me.lblLibrary)
        Me.C1Sizer1.Controls.Add(Me.lblTools)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 768)
        Me.C1Sizer1.TabIndex = 59
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'Header
        '
        Me.Header.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.Header.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header.Appearance.Options.UseBackColor = True
        Me.Header.Appearance.Options.UseFont = True
        Me.Header.BackButtonVisible = False
        Me.Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header.Cursor = System.Windows.Forms.Cursors.Default
        Me.Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header.GoToPage = ""
        Me.Header.GoToVisible = False
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HeaderForeColor = System.Drawing.Color.White
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 46)
        Me.Header.TabIndex = 60
        Me.Header.Title = ""
        '
        'pMain
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.PelviVia.My.Resources.Resources._1366_home_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.Header)
        Me.Controls.Add(Me.C1Sizer1)
        Me.DoubleBuffered = True
        Me.Name = "pMain"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.C1Sizer1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnAdds As System.Windows.Forms.Panel
    Friend WithEvents lblExit As PelviVia.MainPicLabel
    Friend WithEvents lblSettings As PelviVia.MainPicLabel
    Friend WithEvents lblLibrary As PelviVia.MainPicLabel
    Friend WithEvents lblTools As PelviVia.MainPicLabel
    Friend WithEvents lblOilPatterns As PelviVia.MainPicLabel
    Friend WithEvents lblPatternLibrary As PelviVia.MainPicLabel
    Friend WithEvents lblPatternDesign As PelviVia.MainPicLabel
    Friend WithEvents lbl7DayPlanner As PelviVia.MainPicLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblMachine As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblApplicationVersion As System.Windows.Forms.LinkLabel
    Friend WithEvents lblThoughtwareAlert As System.Windows.Forms.Label
    Private WithEvents UpdateController1 As Kjs.AppLife.Update.Controller.UpdateController
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents Header As PelviVia.Header

End Class
