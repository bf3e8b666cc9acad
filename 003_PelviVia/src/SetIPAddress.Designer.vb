<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetIPAddress
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CloseBox = New System.Windows.Forms.PictureBox()
        Me.Title = New System.Windows.Forms.Label()
        Me.btnSetIPAddress = New System.Windows.Forms.Button()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.lblIP = New System.Windows.Forms.Label()
        Me.btnScan = New System.Windows.Forms.Button()
        Me.lstIP = New System.Windows.Forms.ListBox()
        Me.lblEnterIP = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblWait = New System.Windows.Forms.Label()
        Me.mOmron = New OmronDriver131.Omron.FINSHostLinkCom(Me.components)
        Me.btnFindMachine = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblFoundMachine = New System.Windows.Forms.Label()
        CType(Me.CloseBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CloseBox
        '
        Me.CloseBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseBox.BackColor = System.Drawing.Color.Transparent
        Me.CloseBox.BackgroundImage = My.Resources.Resources.Cancel
        Me.CloseBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CloseBox.Location = New System.Drawing.Point(519, 0)
        Me.CloseBox.Name = "CloseBox"
        Me.CloseBox.Size = New System.Drawing.Size(32, 32)
        Me.CloseBox.TabIndex = 8
        Me.CloseBox.TabStop = False
        '
        'Title
        '
        Me.Title.BackColor = System.Drawing.Color.Transparent
        Me.Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.Title.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.White
        Me.Title.Location = New System.Drawing.Point(0, 0)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(551, 32)
        Me.Title.TabIndex = 9
        Me.Title.Text = "Set IP Address"
        Me.Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSetIPAddress
        '
        Me.btnSetIPAddress.BackColor = System.Drawing.Color.Transparent
        Me.btnSetIPAddress.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSetIPAddress.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSetIPAddress.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetIPAddress.ForeColor = System.Drawing.Color.White
        Me.btnSetIPAddress.Location = New System.Drawing.Point(58, 272)
        Me.btnSetIPAddress.Name = "btnSetIPAddress"
        Me.btnSetIPAddress.Size = New System.Drawing.Size(146, 38)
        Me.btnSetIPAddress.TabIndex = 18
        Me.btnSetIPAddress.Text = "Set IP Address"
        Me.btnSetIPAddress.UseVisualStyleBackColor = False
        '
        'txtIP
        '
        Me.txtIP.Location = New System.Drawing.Point(58, 205)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(155, 25)
        Me.txtIP.TabIndex = 19
        '
        'lblIP
        '
        Me.lblIP.BackColor = System.Drawing.Color.White
        Me.lblIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIP.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIP.ForeColor = System.Drawing.Color.Crimson
        Me.lblIP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblIP.Location = New System.Drawing.Point(41, 354)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(191, 31)
        Me.lblIP.TabIndex = 20
        Me.lblIP.Text = "Not Checked"
        Me.lblIP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnScan
        '
        Me.btnScan.BackColor = System.Drawing.Color.Transparent
        Me.btnScan.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnScan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnScan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnScan.ForeColor = System.Drawing.Color.White
        Me.btnScan.Location = New System.Drawing.Point(67, 55)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(146, 38)
        Me.btnScan.TabIndex = 21
        Me.btnScan.Text = "Scan For IP Address"
        Me.btnScan.UseVisualStyleBackColor = False
        '
        'lstIP
        '
        Me.lstIP.FormattingEnabled = True
        Me.lstIP.ItemHeight = 17
        Me.lstIP.Location = New System.Drawing.Point(265, 218)
        Me.lstIP.Name = "lstIP"
        Me.lstIP.Size = New System.Drawing.Size(274, 157)
        Me.lstIP.TabIndex = 22
        '
        'lblEnterIP
        '
        Me.lblEnterIP.AutoSize = True
        Me.lblEnterIP.BackColor = System.Drawing.Color.Transparent
        Me.lblEnterIP.Location = New System.Drawing.Point(24, 185)
        Me.lblEnterIP.Name = "lblEnterIP"
        Me.lblEnterIP.Size = New System.Drawing.Size(222, 17)
        Me.lblEnterIP.TabIndex = 24
        Me.lblEnterIP.Text = "Enter IP Address Manually If Needed"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(274, 177)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(195, 38)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Click on IP Address Then            Click Set IP Address"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(291, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(222, 50)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Computer must be on the same wireless network as the Adapter"
        '
        'lblWait
        '
        Me.lblWait.AutoSize = True
        Me.lblWait.BackColor = System.Drawing.Color.Transparent
        Me.lblWait.Location = New System.Drawing.Point(77, 110)
        Me.lblWait.Name = "lblWait"
        Me.lblWait.Size = New System.Drawing.Size(127, 17)
        Me.lblWait.TabIndex = 27
        Me.lblWait.Text = "Please wait scanning"
        '
        'mOmron
        '
        Me.mOmron.AsyncMode = False
        Me.mOmron.BaudRate = 115200
        Me.mOmron.DataBits = 8
        Me.mOmron.DisableSubscriptions = False
        Me.mOmron.Parity = System.IO.Ports.Parity.None
        Me.mOmron.PollRateOverride = 0
        Me.mOmron.PortName = "COM1"
        Me.mOmron.StopBits = System.IO.Ports.StopBits.One
        Me.mOmron.SynchronizingObject = Me
        Me.mOmron.Tag = Nothing
        Me.mOmron.TargetNetworkAddress = CType(0, Byte)
        Me.mOmron.TargetNodeAddress = CType(0, Byte)
        Me.mOmron.TargetUnitAddress = CType(0, Byte)
        Me.mOmron.TreatDataAsHex = True
        '
        'btnFindMachine
        '
        Me.btnFindMachine.BackColor = System.Drawing.Color.Transparent
        Me.btnFindMachine.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFindMachine.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnFindMachine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFindMachine.ForeColor = System.Drawing.Color.White
        Me.btnFindMachine.Location = New System.Drawing.Point(41, 404)
        Me.btnFindMachine.Name = "btnFindMachine"
        Me.btnFindMachine.Size = New System.Drawing.Size(191, 38)
        Me.btnFindMachine.TabIndex = 28
        Me.btnFindMachine.Text = "Find machine By Set IP"
        Me.btnFindMachine.UseVisualStyleBackColor = False
        Me.btnFindMachine.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(49, 326)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(138, 17)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "IP Address  That Is Set"
        '
        'lblFoundMachine
        '
        Me.lblFoundMachine.BackColor = System.Drawing.Color.Transparent
        Me.lblFoundMachine.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFoundMachine.Location = New System.Drawing.Point(262, 415)
        Me.lblFoundMachine.Name = "lblFoundMachine"
        Me.lblFoundMachine.Size = New System.Drawing.Size(267, 27)
        Me.lblFoundMachine.TabIndex = 30
        Me.lblFoundMachine.Text = "Found machine"
        Me.lblFoundMachine.Visible = False
        '
        'SetIPAddress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.ClientSize = New System.Drawing.Size(551, 508)
        Me.Controls.Add(Me.lblFoundMachine)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnFindMachine)
        Me.Controls.Add(Me.lblWait)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblEnterIP)
        Me.Controls.Add(Me.lstIP)
        Me.Controls.Add(Me.btnScan)
        Me.Controls.Add(Me.lblIP)
        Me.Controls.Add(Me.txtIP)
        Me.Controls.Add(Me.btnSetIPAddress)
        Me.Controls.Add(Me.CloseBox)
        Me.Controls.Add(Me.Title)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetIPAddress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set IP Address"
        CType(Me.CloseBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CloseBox As System.Windows.Forms.PictureBox
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents btnSetIPAddress As System.Windows.Forms.Button
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents btnScan As System.Windows.Forms.Button
    Friend WithEvents lstIP As System.Windows.Forms.ListBox
    Friend WithEvents lblEnterIP As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblWait As System.Windows.Forms.Label
    Friend WithEvents mOmron As OmronDriver131.Omron.FINSHostLinkCom
    Friend WithEvents lblFoundMachine As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnFindMachine As System.Windows.Forms.Button
End Class
