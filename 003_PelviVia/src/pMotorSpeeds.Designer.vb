<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pMotorSpeeds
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pMotorSpeeds))
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.btnMinus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus10 = New DevExpress.XtraEditors.LabelControl()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnReverse30 = New PelviVia.Level2Tile()
        Me.btnReverse26 = New PelviVia.Level2Tile()
        Me.btnReverse22 = New PelviVia.Level2Tile()
        Me.btnReverse18 = New PelviVia.Level2Tile()
        Me.btnReverse14 = New PelviVia.Level2Tile()
        Me.btnReverse10 = New PelviVia.Level2Tile()
        Me.btnForward30 = New PelviVia.Level2Tile()
        Me.btnForward26 = New PelviVia.Level2Tile()
        Me.btnForward22 = New PelviVia.Level2Tile()
        Me.btnForward18 = New PelviVia.Level2Tile()
        Me.btnForward14 = New PelviVia.Level2Tile()
        Me.btnForward10 = New PelviVia.Level2Tile()
        Me.Header = New PelviVia.Header()
        Me.udForward10 = New System.Windows.Forms.Label()
        Me.udForward14 = New System.Windows.Forms.Label()
        Me.udForward18 = New System.Windows.Forms.Label()
        Me.udForward22 = New System.Windows.Forms.Label()
        Me.udForward26 = New System.Windows.Forms.Label()
        Me.udForward30 = New System.Windows.Forms.Label()
        Me.udReverse10 = New System.Windows.Forms.Label()
        Me.udReverse14 = New System.Windows.Forms.Label()
        Me.udReverse18 = New System.Windows.Forms.Label()
        Me.udReverse22 = New System.Windows.Forms.Label()
        Me.udReverse26 = New System.Windows.Forms.Label()
        Me.udReverse30 = New System.Windows.Forms.Label()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHelp
        '
        Me.lblHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.White
        Me.lblHelp.Location = New System.Drawing.Point(69, 468)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(838, 239)
        Me.lblHelp.TabIndex = 192
        Me.lblHelp.Text = "Label1"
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
        Me.btnMinus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnMinus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus1.Location = New System.Drawing.Point(293, 408)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(79, 45)
        Me.btnMinus1.TabIndex = 188
        Me.btnMinus1.Text = "-1"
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
        Me.btnMinus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnMinus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus10.Location = New System.Drawing.Point(376, 408)
        Me.btnMinus10.Name = "btnMinus10"
        Me.btnMinus10.Size = New System.Drawing.Size(69, 45)
        Me.btnMinus10.TabIndex = 189
        Me.btnMinus10.Text = "-10"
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
        Me.btnPlus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPlus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus1.Location = New System.Drawing.Point(466, 408)
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.Size = New System.Drawing.Size(68, 45)
        Me.btnPlus1.TabIndex = 190
        Me.btnPlus1.Text = "+1"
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
        Me.btnPlus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPlus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus10.Location = New System.Drawing.Point(538, 408)
        Me.btnPlus10.Name = "btnPlus10"
        Me.btnPlus10.Size = New System.Drawing.Size(69, 45)
        Me.btnPlus10.TabIndex = 191
        Me.btnPlus10.Text = "+10"
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.White
        Me.lblInfo.Location = New System.Drawing.Point(211, 4)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(527, 33)
        Me.lblInfo.TabIndex = 194
        Me.lblInfo.Text = "Click on a speed label to read data from lane machine"
        '
        'btnReverse30
        '
        Me.btnReverse30.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnReverse30.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnReverse30.Appearance.Options.UseBackColor = True
        Me.btnReverse30.Location = New System.Drawing.Point(585, 346)
        Me.btnReverse30.Name = "btnReverse30"
        Me.btnReverse30.Size = New System.Drawing.Size(220, 41)
        Me.btnReverse30.TabIndex = 33
        Me.btnReverse30.Title = "Reverse 30 IPS"
        '
        'btnReverse26
        '
        Me.btnReverse26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnReverse26.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnReverse26.Appearance.Options.UseBackColor = True
        Me.btnReverse26.Location = New System.Drawing.Point(585, 285)
        Me.btnReverse26.Name = "btnReverse26"
        Me.btnReverse26.Size = New System.Drawing.Size(220, 40)
        Me.btnReverse26.TabIndex = 32
        Me.btnReverse26.Title = "Reverse 26 IPS"
        '
        'btnReverse22
        '
        Me.btnReverse22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnReverse22.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnReverse22.Appearance.Options.UseBackColor = True
        Me.btnReverse22.Location = New System.Drawing.Point(585, 224)
        Me.btnReverse22.Name = "btnReverse22"
        Me.btnReverse22.Size = New System.Drawing.Size(220, 43)
        Me.btnReverse22.TabIndex = 31
        Me.btnReverse22.Title = "Reverse 22 IPS"
        '
        'btnReverse18
        '
        Me.btnReverse18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnReverse18.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnReverse18.Appearance.Options.UseBackColor = True
        Me.btnReverse18.Location = New System.Drawing.Point(585, 163)
        Me.btnReverse18.Name = "btnReverse18"
        Me.btnReverse18.Size = New System.Drawing.Size(220, 41)
        Me.btnReverse18.TabIndex = 30
        Me.btnReverse18.Title = "Reverse 18 IPS"
        '
        'btnReverse14
        '
        Me.btnReverse14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnReverse14.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnReverse14.Appearance.Options.UseBackColor = True
        Me.btnReverse14.Location = New System.Drawing.Point(585, 102)
        Me.btnReverse14.Name = "btnReverse14"
        Me.btnReverse14.Size = New System.Drawing.Size(220, 40)
        Me.btnReverse14.TabIndex = 29
        Me.btnReverse14.Title = "Reverse 14 IPS"
        '
        'btnReverse10
        '
        Me.btnReverse10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnReverse10.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnReverse10.Appearance.Options.UseBackColor = True
        Me.btnReverse10.Location = New System.Drawing.Point(585, 41)
        Me.btnReverse10.Name = "btnReverse10"
        Me.btnReverse10.Size = New System.Drawing.Size(220, 43)
        Me.btnReverse10.TabIndex = 28
        Me.btnReverse10.Title = "Reverse 10 IPS"
        '
        'btnForward30
        '
        Me.btnForward30.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnForward30.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnForward30.Appearance.Options.UseBackColor = True
        Me.btnForward30.Location = New System.Drawing.Point(69, 346)
        Me.btnForward30.Name = "btnForward30"
        Me.btnForward30.Size = New System.Drawing.Size(220, 41)
        Me.btnForward30.TabIndex = 7
        Me.btnForward30.Title = "Forward 30 IPS"
        '
        'btnForward26
        '
        Me.btnForward26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnForward26.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnForward26.Appearance.Options.UseBackColor = True
        Me.btnForward26.Location = New System.Drawing.Point(69, 285)
        Me.btnForward26.Name = "btnForward26"
        Me.btnForward26.Size = New System.Drawing.Size(220, 40)
        Me.btnForward26.TabIndex = 6
        Me.btnForward26.Title = "Forward 26 IPS"
        '
        'btnForward22
        '
        Me.btnForward22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnForward22.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnForward22.Appearance.Options.UseBackColor = True
        Me.btnForward22.Location = New System.Drawing.Point(69, 224)
        Me.btnForward22.Name = "btnForward22"
        Me.btnForward22.Size = New System.Drawing.Size(220, 43)
        Me.btnForward22.TabIndex = 5
        Me.btnForward22.Title = "Forward 22 IPS"
        '
        'btnForward18
        '
        Me.btnForward18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnForward18.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnForward18.Appearance.Options.UseBackColor = True
        Me.btnForward18.Location = New System.Drawing.Point(69, 163)
        Me.btnForward18.Name = "btnForward18"
        Me.btnForward18.Size = New System.Drawing.Size(220, 41)
        Me.btnForward18.TabIndex = 4
        Me.btnForward18.Title = "Forward 18 IPS"
        '
        'btnForward14
        '
        Me.btnForward14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnForward14.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnForward14.Appearance.Options.UseBackColor = True
        Me.btnForward14.Location = New System.Drawing.Point(69, 102)
        Me.btnForward14.Name = "btnForward14"
        Me.btnForward14.Size = New System.Drawing.Size(220, 40)
        Me.btnForward14.TabIndex = 3
        Me.btnForward14.Title = "Forward 14 IPS"
        '
        'btnForward10
        '
        Me.btnForward10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnForward10.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnForward10.Appearance.Options.UseBackColor = True
        Me.btnForward10.Location = New System.Drawing.Point(69, 41)
        Me.btnForward10.Name = "btnForward10"
        Me.btnForward10.Size = New System.Drawing.Size(220, 43)
        Me.btnForward10.TabIndex = 2
        Me.btnForward10.Title = "Forward 10 IPS"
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
        Me.Header.Title = "MOTOR SPEEDS"
        '
        'udForward10
        '
        Me.udForward10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.udForward10.BackColor = System.Drawing.Color.LightGray
        Me.udForward10.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udForward10.Location = New System.Drawing.Point(293, 41)
        Me.udForward10.Name = "udForward10"
        Me.udForward10.Size = New System.Drawing.Size(96, 43)
        Me.udForward10.TabIndex = 196
        Me.udForward10.Text = "6"
        '
        'udForward14
        '
        Me.udForward14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.udForward14.BackColor = System.Drawing.Color.LightGray
        Me.udForward14.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udForward14.Location = New System.Drawing.Point(293, 102)
        Me.udForward14.Name = "udForward14"
        Me.udForward14.Size = New System.Drawing.Size(96, 40)
        Me.udForward14.TabIndex = 197
        Me.udForward14.Text = "6"
        '
        'udForward18
        '
        Me.udForward18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.udForward18.BackColor = System.Drawing.Color.LightGray
        Me.udForward18.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udForward18.Location = New System.Drawing.Point(293, 163)
        Me.udForward18.Name = "udForward18"
        Me.udForward18.Size = New System.Drawing.Size(96, 41)
        Me.udForward18.TabIndex = 198
        Me.udForward18.Text = "6"
        '
        'udForward22
        '
        Me.udForward22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.udForward22.BackColor = System.Drawing.Color.LightGray
        Me.udForward22.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udForward22.Location = New System.Drawing.Point(293, 224)
        Me.udForward22.Name = "udForward22"
        Me.udForward22.Size = New System.Drawing.Size(96, 43)
        Me.udForward22.TabIndex = 199
        Me.udForward22.Text = "6"
        '
        'udForward26
        '
        Me.udForward26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.udForward26.BackColor = System.Drawing.Color.LightGray
        Me.udForward26.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udForward26.Location = New System.Drawing.Point(293, 285)
        Me.udForward26.Name = "udForward26"
        Me.udForward26.Size = New System.Drawing.Size(96, 40)
        Me.udForward26.TabIndex = 200
        Me.udForward26.Text = "6"
        '
        'udForward30
        '
        Me.udForward30.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.udForward30.BackColor = System.Drawing.Color.LightGray
        Me.udForward30.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udForward30.Location = New System.Drawing.Point(293, 346)
        Me.udForward30.Name = "udForward30"
        Me.udForward30.Size = New System.Drawing.Size(96, 41)
        Me.udForward30.TabIndex = 201
        Me.udForward30.Text = "6"
        '
        'udReverse10
        '
        Me.udReverse10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.udReverse10.BackColor = System.Drawing.Color.LightGray
        Me.udReverse10.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udReverse10.Location = New System.Drawing.Point(809, 41)
        Me.udReverse10.Name = "udReverse10"
        Me.udReverse10.Size = New System.Drawing.Size(98, 43)
        Me.udReverse10.TabIndex = 202
        Me.udReverse10.Text = "6"
        '
        'udReverse14
        '
        Me.udReverse14.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.udReverse14.BackColor = System.Drawing.Color.LightGray
        Me.udReverse14.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udReverse14.Location = New System.Drawing.Point(809, 102)
        Me.udReverse14.Name = "udReverse14"
        Me.udReverse14.Size = New System.Drawing.Size(98, 40)
        Me.udReverse14.TabIndex = 203
        Me.udReverse14.Text = "6"
        '
        'udReverse18
        '
        Me.udReverse18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.udReverse18.BackColor = System.Drawing.Color.LightGray
        Me.udReverse18.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udReverse18.Location = New System.Drawing.Point(809, 163)
        Me.udReverse18.Name = "udReverse18"
        Me.udReverse18.Size = New System.Drawing.Size(98, 41)
        Me.udReverse18.TabIndex = 204
        Me.udReverse18.Text = "6"
        '
        'udReverse22
        '
        Me.udReverse22.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.udReverse22.BackColor = System.Drawing.Color.LightGray
        Me.udReverse22.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udReverse22.Location = New System.Drawing.Point(809, 224)
        Me.udReverse22.Name = "udReverse22"
        Me.udReverse22.Size = New System.Drawing.Size(98, 43)
        Me.udReverse22.TabIndex = 205
        Me.udReverse22.Text = "6"
        '
        'udReverse26
        '
        Me.udReverse26.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.udReverse26.BackColor = System.Drawing.Color.LightGray
        Me.udReverse26.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udReverse26.Location = New System.Drawing.Point(809, 285)
        Me.udReverse26.Name = "udReverse26"
        Me.udReverse26.Size = New System.Drawing.Size(98, 40)
        Me.udReverse26.TabIndex = 206
        Me.udReverse26.Text = "6"
        '
        'udReverse30
        '
        Me.udReverse30.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.udReverse30.BackColor = System.Drawing.Color.LightGray
        Me.udReverse30.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.udReverse30.Location = New System.Drawing.Point(809, 346)
        Me.udReverse30.Name = "udReverse30"
        Me.udReverse30.Size = New System.Drawing.Size(98, 41)
        Me.udReverse30.TabIndex = 207
        Me.udReverse30.Text = "6"
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.btnForward22)
        Me.C1Sizer1.Controls.Add(Me.udReverse30)
        Me.C1Sizer1.Controls.Add(Me.btnForward10)
        Me.C1Sizer1.Controls.Add(Me.udReverse26)
        Me.C1Sizer1.Controls.Add(Me.btnForward14)
        Me.C1Sizer1.Controls.Add(Me.udReverse22)
        Me.C1Sizer1.Controls.Add(Me.btnForward18)
        Me.C1Sizer1.Controls.Add(Me.udReverse18)
        Me.C1Sizer1.Controls.Add(Me.btnForward26)
        Me.C1Sizer1.Controls.Add(Me.udReverse14)
        Me.C1Sizer1.Controls.Add(Me.btnForward30)
        Me.C1Sizer1.Controls.Add(Me.udReverse10)
        Me.C1Sizer1.Controls.Add(Me.btnReverse10)
        Me.C1Sizer1.Controls.Add(Me.udForward30)
        Me.C1Sizer1.Controls.Add(Me.btnReverse14)
        Me.C1Sizer1.Controls.Add(Me.udForward26)
        Me.C1Sizer1.Controls.Add(Me.btnReverse18)
        Me.C1Sizer1.Controls.Add(Me.udForward22)
        Me.C1Sizer1.Controls.Add(Me.btnReverse22)
        Me.C1Sizer1.Controls.Add(Me.udForward18)
        Me.C1Sizer1.Controls.Add(Me.btnReverse26)
        Me.C1Sizer1.Controls.Add(Me.udForward14)
        Me.C1Sizer1.Controls.Add(Me.btnReverse30)
        Me.C1Sizer1.Controls.Add(Me.udForward10)
        Me.C1Sizer1.Controls.Add(Me.btnMinus1)
        Me.C1Sizer1.Controls.Add(Me.lblInfo)
        Me.C1Sizer1.Controls.Add(Me.btnMinus10)
        Me.C1Sizer1.Controls.Add(Me.lblHelp)
        Me.C1Sizer1.Controls.Add(Me.btnPlus1)
        Me.C1Sizer1.Controls.Add(Me.btnPlus10)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 208
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pMotorSpeeds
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
        Me.Name = "pMotorSpeeds"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Header As Header
    Friend WithEvents btnForward10 As Level2Tile
    Friend WithEvents btnForward14 As Level2Tile
    Friend WithEvents btnForward18 As Level2Tile
    Friend WithEvents btnForward30 As Level2Tile
    Friend WithEvents btnForward26 As Level2Tile
    Friend WithEvents btnForward22 As Level2Tile
    Friend WithEvents btnReverse30 As Level2Tile
    Friend WithEvents btnReverse26 As Level2Tile
    Friend WithEvents btnReverse22 As Level2Tile
    Friend WithEvents btnReverse18 As Level2Tile
    Friend WithEvents btnReverse14 As Level2Tile
    Friend WithEvents btnReverse10 As Level2Tile
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents btnMinus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents udForward10 As System.Windows.Forms.Label
    Friend WithEvents udForward14 As System.Windows.Forms.Label
    Friend WithEvents udForward18 As System.Windows.Forms.Label
    Friend WithEvents udForward22 As System.Windows.Forms.Label
    Friend WithEvents udForward26 As System.Windows.Forms.Label
    Friend WithEvents udForward30 As System.Windows.Forms.Label
    Friend WithEvents udReverse10 As System.Windows.Forms.Label
    Friend WithEvents udReverse14 As System.Windows.Forms.Label
    Friend WithEvents udReverse18 As System.Windows.Forms.Label
    Friend WithEvents udReverse22 As System.Windows.Forms.Label
    Friend WithEvents udReverse26 As System.Windows.Forms.Label
    Friend WithEvents udReverse30 As System.Windows.Forms.Label
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer

End Class
