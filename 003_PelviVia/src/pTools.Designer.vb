<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pTools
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pTools))
        Me.UpdateController1 = New Kjs.AppLife.Update.Controller.UpdateController(Me.components)
        Me.btnReadWriteAllPatterns = New PelviVia.Level2Tile()
        Me.btnCheckForUpdates = New PelviVia.Level2Tile()
        Me.btnPLCData = New PelviVia.Level2Tile()
        Me.btnMachineSetup = New PelviVia.Level2Tile()
        Me.btnMotorSpeeds = New PelviVia.Level2Tile()
        Me.btnVoltageCalibration = New PelviVia.Level2Tile()
        Me.btnProcuctCalculator = New PelviVia.Level2Tile()
        Me.btnDataMemories = New PelviVia.Level2Tile()
        Me.Header = New PelviVia.Header()
        Me.btnChangePIN = New PelviVia.Level2Tile()
        Me.btnHR = New PelviVia.Level2Tile()
        Me.btnClothSettings = New PelviVia.Level2Tile()
        Me.btnProductCalculatorOnline = New PelviVia.Level2Tile()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UpdateController1
        '
        Me.UpdateController1.ApplicationId = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.UpdateController1.BypassProxyOnLocal = True
        Me.UpdateController1.PublicKeyToken = resources.GetString("UpdateController1.PublicKeyToken")
        Me.UpdateController1.UpdateLocation = "ftp://ftp.vendor.example/kosipro2010/flex"
        Me.UpdateController1.UseHostAssemblyVersion = True
        '
        'btnReadWriteAllPatterns
        '
        Me.btnReadWriteAllPatterns.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnReadWriteAllPatterns.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnReadWriteAllPatterns.Appearance.Options.UseBackColor = True
        Me.btnReadWriteAllPatterns.Location = New System.Drawing.Point(76, 399)
        Me.btnReadWriteAllPatterns.Name = "btnReadWriteAllPatterns"
        Me.btnReadWriteAllPatterns.Size = New System.Drawing.Size(280, 95)
        Me.btnReadWriteAllPatterns.TabIndex = 8
        Me.btnReadWriteAllPatterns.Title = "Read/Write All Patterns"
        '
        'btnCheckForUpdates
        '
        Me.btnCheckForUpdates.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCheckForUpdates.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnCheckForUpdates.Appearance.Options.UseBackColor = True
        Me.btnCheckForUpdates.Location = New System.Drawing.Point(375, 399)
        Me.btnCheckForUpdates.Name = "btnCheckForUpdates"
        Me.btnCheckForUpdates.Size = New System.Drawing.Size(280, 95)
        Me.btnCheckForUpdates.TabIndex = 7
        Me.btnCheckForUpdates.Title = "Check For Updates"
        '
        'btnPLCData
        '
        Me.btnPLCData.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPLCData.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnPLCData.Appearance.Options.UseBackColor = True
        Me.btnPLCData.Location = New System.Drawing.Point(659, 281)
        Me.btnPLCData.Name = "btnPLCData"
        Me.btnPLCData.Size = New System.Drawing.Size(286, 92)
        Me.btnPLCData.TabIndex = 6
        Me.btnPLCData.Title = "Save/Restore PLC Data"
        '
        'btnMachineSetup
        '
        Me.btnMachineSetup.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMachineSetup.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnMachineSetup.Appearance.Options.UseBackColor = True
        Me.btnMachineSetup.Location = New System.Drawing.Point(375, 281)
        Me.btnMachineSetup.Name = "btnMachineSetup"
        Me.btnMachineSetup.Size = New System.Drawing.Size(280, 92)
        Me.btnMachineSetup.TabIndex = 5
        Me.btnMachineSetup.Title = "Machine Setup"
        '
        'btnMotorSpeeds
        '
        Me.btnMotorSpeeds.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMotorSpeeds.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnMotorSpeeds.Appearance.Options.UseBackColor = True
        Me.btnMotorSpeeds.Location = New System.Drawing.Point(76, 281)
        Me.btnMotorSpeeds.Name = "btnMotorSpeeds"
        Me.btnMotorSpeeds.Size = New System.Drawing.Size(280, 92)
        Me.btnMotorSpeeds.TabIndex = 4
        Me.btnMotorSpeeds.Title = "Motor Speeds"
        '
        'btnVoltageCalibration
        '
        Me.btnVoltageCalibration.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnVoltageCalibration.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnVoltageCalibration.Appearance.Options.UseBackColor = True
        Me.btnVoltageCalibration.Location = New System.Drawing.Point(659, 135)
        Me.btnVoltageCalibration.Name = "btnVoltageCalibration"
        Me.btnVoltageCalibration.Size = New System.Drawing.Size(286, 117)
        Me.btnVoltageCalibration.TabIndex = 3
        Me.btnVoltageCalibration.Title = "Voltage Calibration"
        '
        'btnProcuctCalculator
        '
        Me.btnProcuctCalculator.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnProcuctCalculator.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnProcuctCalculator.Appearance.Options.UseBackColor = True
        Me.btnProcuctCalculator.Location = New System.Drawing.Point(375, 135)
        Me.btnProcuctCalculator.Name = "btnProcuctCalculator"
        Me.btnProcuctCalculator.Size = New System.Drawing.Size(280, 49)
        Me.btnProcuctCalculator.TabIndex = 2
        Me.btnProcuctCalculator.Title = "Product Calculator"
        '
        'btnDataMemories
        '
        Me.btnDataMemories.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDataMemories.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnDataMemories.Appearance.Options.UseBackColor = True
        Me.btnDataMemories.Location = New System.Drawing.Point(76, 135)
        Me.btnDataMemories.Name = "btnDataMemories"
        Me.btnDataMemories.Size = New System.Drawing.Size(280, 49)
        Me.btnDataMemories.TabIndex = 1
        Me.btnDataMemories.Title = "Data Memory Modifier"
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
        Me.Header.Title = "TOOLS"
        '
        'btnChangePIN
        '
        Me.btnChangePIN.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnChangePIN.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnChangePIN.Appearance.Options.UseBackColor = True
        Me.btnChangePIN.Location = New System.Drawing.Point(659, 399)
        Me.btnChangePIN.Name = "btnChangePIN"
        Me.btnChangePIN.Size = New System.Drawing.Size(286, 95)
        Me.btnChangePIN.TabIndex = 9
        Me.btnChangePIN.Title = "Change PIN"
        '
        'btnHR
        '
        Me.btnHR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHR.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnHR.Appearance.Options.UseBackColor = True
        Me.btnHR.Location = New System.Drawing.Point(76, 205)
        Me.btnHR.Name = "btnHR"
        Me.btnHR.Size = New System.Drawing.Size(280, 47)
        Me.btnHR.TabIndex = 10
        Me.btnHR.Title = "HR Modifier"
        '
        'btnClothSettings
        '
        Me.btnClothSettings.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnClothSettings.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClothSettings.Appearance.Options.UseBackColor = True
        Me.btnClothSettings.Location = New System.Drawing.Point(76, 520)
        Me.btnClothSettings.Name = "btnClothSettings"
        Me.btnClothSettings.Size = New System.Drawing.Size(280, 95)
        Me.btnClothSettings.TabIndex = 11
        Me.btnClothSettings.Title = "Kloth Settings"
        '
        'btnProductCalculatorOnline
        '
        Me.btnProductCalculatorOnline.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnProductCalculatorOnline.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnProductCalculatorOnline.Appearance.Options.UseBackColor = True
        Me.btnProductCalculatorOnline.Location = New System.Drawing.Point(375, 205)
        Me.btnProductCalculatorOnline.Name = "btnProductCalculatorOnline"
        Me.btnProductCalculatorOnline.Size = New System.Drawing.Size(280, 47)
        Me.btnProductCalculatorOnline.TabIndex = 12
        Me.btnProductCalculatorOnline.Title = "Product Calculator Online"
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.btnProcuctCalculator)
        Me.C1Sizer1.Controls.Add(Me.btnProductCalculatorOnline)
        Me.C1Sizer1.Controls.Add(Me.btnDataMemories)
        Me.C1Sizer1.Controls.Add(Me.btnClothSettings)
        Me.C1Sizer1.Controls.Add(Me.btnVoltageCalibration)
        Me.C1Sizer1.Controls.Add(Me.btnHR)
        Me.C1Sizer1.Controls.Add(Me.btnMotorSpeeds)
        Me.C1Sizer1.Controls.Add(Me.btnChangePIN)
        Me.C1Sizer1.Controls.Add(Me.btnMachineSetup)
        Me.C1Sizer1.Controls.Add(Me.btnReadWriteAllPatterns)
        Me.C1Sizer1.Controls.Add(Me.btnPLCData)
        Me.C1Sizer1.Controls.Add(Me.btnCheckForUpdates)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 13
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pTools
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
        Me.Name = "pTools"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header As PelviVia.Header
    Friend WithEvents btnDataMemories As PelviVia.Level2Tile
    Friend WithEvents btnProcuctCalculator As PelviVia.Level2Tile
    Friend WithEvents btnVoltageCalibration As PelviVia.Level2Tile
    Friend WithEvents btnMotorSpeeds As PelviVia.Level2Tile
    Friend WithEvents btnMachineSetup As PelviVia.Level2Tile
    Friend WithEvents btnPLCData As PelviVia.Level2Tile
    Friend WithEvents btnCheckForUpdates As PelviVia.Level2Tile
    Friend WithEvents btnReadWriteAllPatterns As PelviVia.Level2Tile
    Friend WithEvents btnChangePIN As PelviVia.Level2Tile
    Private WithEvents UpdateController1 As Kjs.AppLife.Update.Controller.UpdateController
    Friend WithEvents btnHR As PelviVia.Level2Tile
    Friend WithEvents btnClothSettings As PelviVia.Level2Tile
    Friend WithEvents btnProductCalculatorOnline As PelviVia.Level2Tile
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer

End Class
