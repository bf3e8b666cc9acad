<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pBatteryUsage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pBatteryUsage))
        Me.Header = New PelviVia.Header()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.btnSetDate = New System.Windows.Forms.Button()
        Me.lblBatteryChangedDate = New System.Windows.Forms.Label()
        Me.lblChargeCount = New System.Windows.Forms.Label()
        Me.lblNumCharges = New System.Windows.Forms.Label()
        Me.lblLastChargeDate = New System.Windows.Forms.Label()
        Me.lblPressHere = New PelviVia.FlashLabel()
        Me.btnRead = New PelviVia.Level2Tile()
        Me.lblPLCDate = New System.Windows.Forms.Label()
        Me.PopDate = New Syncfusion.Windows.Forms.PopupControlContainer(Me.components)
        Me.BatDate = New System.Windows.Forms.DateTimePicker()
        Me.btnCancel = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Label()
        Me.btnClosePop = New System.Windows.Forms.Label()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        Me.PopDate.SuspendLayout()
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
        Me.Header.GoToPage = "HISTORY MONITOR"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HeaderForeColor = System.Drawing.Color.White
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 41)
        Me.Header.TabIndex = 0
        Me.Header.Title = "BATTERY USAGE"
        '
        'lblHelp
        '
        Me.lblHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.White
        Me.lblHelp.Location = New System.Drawing.Point(14, 268)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(997, 248)
        Me.lblHelp.TabIndex = 13
        Me.lblHelp.Text = "Label1"
        '
        'btnSetDate
        '
        Me.btnSetDate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSetDate.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.btnSetDate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSetDate.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetDate.ForeColor = System.Drawing.Color.White
        Me.btnSetDate.Location = New System.Drawing.Point(740, 137)
        Me.btnSetDate.Name = "btnSetDate"
        Me.btnSetDate.Size = New System.Drawing.Size(97, 83)
        Me.btnSetDate.TabIndex = 24
        Me.btnSetDate.Text = "Set Date"
        Me.btnSetDate.UseVisualStyleBackColor = True
        '
        'lblBatteryChangedDate
        '
        Me.lblBatteryChangedDate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblBatteryChangedDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblBatteryChangedDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBatteryChangedDate.Font = New System.Drawing.Font("Segoe UI Semibold", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblBatteryChangedDate.Location = New System.Drawing.Point(100, 137)
        Me.lblBatteryChangedDate.Name = "lblBatteryChangedDate"
        Me.lblBatteryChangedDate.Size = New System.Drawing.Size(252, 83)
        Me.lblBatteryChangedDate.TabIndex = 23
        Me.lblBatteryChangedDate.Text = "Battery Last Changed On This Date"
        '
        'lblChargeCount
        '
        Me.lblChargeCount.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblChargeCount.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblChargeCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblChargeCount.Font = New System.Drawing.Font("Segoe UI Semibold", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblChargeCount.Location = New System.Drawing.Point(581, 54)
        Me.lblChargeCount.Name = "lblChargeCount"
        Me.lblChargeCount.Size = New System.Drawing.Size(256, 79)
        Me.lblChargeCount.TabIndex = 22
        Me.lblChargeCount.Text = "0000"
        Me.lblChargeCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumCharges
        '
        Me.lblNumCharges.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNumCharges.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblNumCharges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNumCharges.Font = New System.Drawing.Font("Segoe UI Semibold", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblNumCharges.Location = New System.Drawing.Point(100, 54)
        Me.lblNumCharges.Name = "lblNumCharges"
        Me.lblNumCharges.Size = New System.Drawing.Size(252, 79)
        Me.lblNumCharges.TabIndex = 21
        Me.lblNumCharges.Text = "Number Of Full Charges Detected"
        '
        'lblLastChargeDate
        '
        Me.lblLastChargeDate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLastChargeDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblLastChargeDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLastChargeDate.Font = New System.Drawing.Font("Segoe UI Semibold", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblLastChargeDate.Location = New System.Drawing.Point(356, 137)
        Me.lblLastChargeDate.Name = "lblLastChargeDate"
        Me.lblLastChargeDate.Size = New System.Drawing.Size(481, 83)
        Me.lblLastChargeDate.TabIndex = 25
        '
        'lblPressHere
        '
        Me.lblPressHere.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPressHere.BackColor = System.Drawing.Color.Red
        Me.lblPressHere.Blink1Color = System.Drawing.Color.Red
        Me.lblPressHere.Blink2Color = System.Drawing.Color.Gainsboro
        Me.lblPressHere.BlinkRate = 500
        Me.lblPressHere.Font = New System.Drawing.Font("Segoe UI Semibold", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblPressHere.Location = New System.Drawing.Point(356, 54)
        Me.lblPressHere.Name = "lblPressHere"
        Me.lblPressHere.Size = New System.Drawing.Size(221, 79)
        Me.lblPressHere.TabIndex = 26
        Me.lblPressHere.Text = "Press Here To Reset"
        Me.lblPressHere.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPressHere.TurnOn = False
        '
        'btnRead
        '
        Me.btnRead.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRead.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnRead.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRead.Appearance.Options.UseBackColor = True
        Me.btnRead.Appearance.Options.UseFont = True
        Me.btnRead.Location = New System.Drawing.Point(391, 600)
        Me.btnRead.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(224, 46)
        Me.btnRead.TabIndex = 29
        Me.btnRead.Title = "Read Battery Usage"
        '
        'lblPLCDate
        '
        Me.lblPLCDate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPLCDate.BackColor = System.Drawing.Color.Transparent
        Me.lblPLCDate.Font = New System.Drawing.Font("Segoe UI Semibold", 20.0!, System.Drawing.FontStyle.Bold)
        Me.lblPLCDate.ForeColor = System.Drawing.Color.White
        Me.lblPLCDate.Location = New System.Drawing.Point(740, 520)
        Me.lblPLCDate.Name = "lblPLCDate"
        Me.lblPLCDate.Size = New System.Drawing.Size(257, 84)
        Me.lblPLCDate.TabIndex = 30
        Me.lblPLCDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PopDate
        '
        Me.PopDate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PopDate.BackColor = System.Drawing.Color.Black
        Me.PopDate.Controls.Add(Me.BatDate)
        Me.PopDate.Controls.Add(Me.btnCancel)
        Me.PopDate.Controls.Add(Me.btnOK)
        Me.PopDate.Controls.Add(Me.btnClosePop)
        Me.PopDate.Location = New System.Drawing.Point(581, 311)
        Me.PopDate.Name = "PopDate"
        Me.PopDate.Size = New System.Drawing.Size(278, 205)
        Me.PopDate.TabIndex = 31
        Me.PopDate.Visible = False
        '
        'BatDate
        '
        Me.BatDate.CalendarForeColor = System.Drawing.Color.White
        Me.BatDate.CalendarMonthBackground = System.Drawing.Color.Black
        Me.BatDate.CalendarTitleBackColor = System.Drawing.Color.Black
        Me.BatDate.CalendarTitleForeColor = System.Drawing.Color.White
        Me.BatDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BatDate.Location = New System.Drawing.Point(1, 2)
        Me.BatDate.Name = "BatDate"
        Me.BatDate.Size = New System.Drawing.Size(236, 25)
        Me.BatDate.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(216, 182)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 21)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.AutoSize = True
        Me.btnOK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(3, 183)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(31, 21)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'btnClosePop
        '
        Me.btnClosePop.AutoSize = True
        Me.btnClosePop.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClosePop.ForeColor = System.Drawing.Color.White
        Me.btnClosePop.Location = New System.Drawing.Point(256, 4)
        Me.btnClosePop.Name = "btnClosePop"
        Me.btnClosePop.Size = New System.Drawing.Size(19, 21)
        Me.btnClosePop.TabIndex = 0
        Me.btnClosePop.Text = "X"
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.lblBatteryChangedDate)
        Me.C1Sizer1.Controls.Add(Me.PopDate)
        Me.C1Sizer1.Controls.Add(Me.lblHelp)
        Me.C1Sizer1.Controls.Add(Me.lblPLCDate)
        Me.C1Sizer1.Controls.Add(Me.lblLastChargeDate)
        Me.C1Sizer1.Controls.Add(Me.btnRead)
        Me.C1Sizer1.Controls.Add(Me.lblNumCharges)
        Me.C1Sizer1.Controls.Add(Me.lblPressHere)
        Me.C1Sizer1.Controls.Add(Me.lblChargeCount)
        Me.C1Sizer1.Controls.Add(Me.btnSetDate)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 32
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pBatteryUsage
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
        Me.Name = "pBatteryUsage"
        Me.Size = New System.Drawing.Size(1024, 768)
        Me.PopDate.ResumeLayout(False)
        Me.PopDate.PerformLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Header As PelviVia.Header
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents btnSetDate As System.Windows.Forms.Button
    Friend WithEvents lblBatteryChangedDate As System.Windows.Forms.Label
    Friend WithEvents lblChargeCount As System.Windows.Forms.Label
    Friend WithEvents lblNumCharges As System.Windows.Forms.Label
    Friend WithEvents lblLastChargeDate As System.Windows.Forms.Label
    Friend WithEvents lblPressHere As PelviVia.FlashLabel
    Friend WithEvents btnRead As PelviVia.Level2Tile
    Friend WithEvents lblPLCDate As System.Windows.Forms.Label
    Friend WithEvents PopDate As Syncfusion.Windows.Forms.PopupControlContainer
    Friend WithEvents btnCancel As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Label
    Friend WithEvents btnClosePop As System.Windows.Forms.Label
    Friend WithEvents BatDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer

End Class
