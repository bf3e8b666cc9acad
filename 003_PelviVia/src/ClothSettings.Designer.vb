<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClothSettings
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
        Me.Title = New System.Windows.Forms.Label()
        Me.CloseBox = New System.Windows.Forms.PictureBox()
        Me.lblK2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSetK2 = New System.Windows.Forms.Button()
        Me.btnSetK3 = New System.Windows.Forms.Button()
        Me.mOmron = New OmronDriver131.Omron.FINSHostLinkCom(Me.components)
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnead = New System.Windows.Forms.Button()
        Me.lblResultUnwindTine = New System.Windows.Forms.Label()
        Me.lblNumberOfLanesToAdvanve = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblCurrentSetting = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblMachine = New System.Windows.Forms.Label()
        Me.lblinput10OverTravelTime = New System.Windows.Forms.Label()
        Me.lblDefaultNumberOfLanes = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.CloseBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Title
        '
        Me.Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.Title.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.White
        Me.Title.Location = New System.Drawing.Point(0, 0)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(766, 41)
        Me.Title.TabIndex = 9
        Me.Title.Text = "Kloth Default Settings"
        Me.Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CloseBox
        '
        Me.CloseBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CloseBox.BackColor = System.Drawing.Color.Transparent
        Me.CloseBox.BackgroundImage = My.Resources.Resources.Cancel
        Me.CloseBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.CloseBox.Location = New System.Drawing.Point(731, 3)
        Me.CloseBox.Name = "CloseBox"
        Me.CloseBox.Size = New System.Drawing.Size(32, 32)
        Me.CloseBox.TabIndex = 10
        Me.CloseBox.TabStop = False
        '
        'lblK2
        '
        Me.lblK2.AutoSize = True
        Me.lblK2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblK2.ForeColor = System.Drawing.Color.White
        Me.lblK2.Location = New System.Drawing.Point(84, 380)
        Me.lblK2.Name = "lblK2"
        Me.lblK2.Size = New System.Drawing.Size(229, 25)
        Me.lblK2.TabIndex = 11
        Me.lblK2.Text = "K2 Kloth/Default: 20 Yards"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(415, 380)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(229, 25)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "K3 Kloth/Default: 30 Yards"
        '
        'btnSetK2
        '
        Me.btnSetK2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetK2.ForeColor = System.Drawing.Color.White
        Me.btnSetK2.Location = New System.Drawing.Point(89, 432)
        Me.btnSetK2.Name = "btnSetK2"
        Me.btnSetK2.Size = New System.Drawing.Size(208, 38)
        Me.btnSetK2.TabIndex = 18
        Me.btnSetK2.Text = "Set To K2 Kloth"
        Me.btnSetK2.UseVisualStyleBackColor = True
        '
        'btnSetK3
        '
        Me.btnSetK3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSetK3.ForeColor = System.Drawing.Color.White
        Me.btnSetK3.Location = New System.Drawing.Point(420, 432)
        Me.btnSetK3.Name = "btnSetK3"
        Me.btnSetK3.Size = New System.Drawing.Size(208, 38)
        Me.btnSetK3.TabIndex = 19
        Me.btnSetK3.Text = "Set To K3 Kloth"
        Me.btnSetK3.UseVisualStyleBackColor = True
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
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.White
        Me.lblInfo.Location = New System.Drawing.Point(16, 51)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(736, 182)
        Me.lblInfo.TabIndex = 20
        '
        'btnead
        '
        Me.btnead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnead.ForeColor = System.Drawing.Color.White
        Me.btnead.Location = New System.Drawing.Point(210, 256)
        Me.btnead.Name = "btnead"
        Me.btnead.Size = New System.Drawing.Size(262, 38)
        Me.btnead.TabIndex = 21
        Me.btnead.Text = "Read Current Settings"
        Me.btnead.UseVisualStyleBackColor = True
        '
        'lblResultUnwindTine
        '
        Me.lblResultUnwindTine.ForeColor = System.Drawing.Color.White
        Me.lblResultUnwindTine.Location = New System.Drawing.Point(337, 553)
        Me.lblResultUnwindTine.Name = "lblResultUnwindTine"
        Me.lblResultUnwindTine.Size = New System.Drawing.Size(337, 38)
        Me.lblResultUnwindTine.TabIndex = 22
        '
        'lblNumberOfLanesToAdvanve
        '
        Me.lblNumberOfLanesToAdvanve.ForeColor = System.Drawing.Color.White
        Me.lblNumberOfLanesToAdvanve.Location = New System.Drawing.Point(337, 598)
        Me.lblNumberOfLanesToAdvanve.Name = "lblNumberOfLanesToAdvanve"
        Me.lblNumberOfLanesToAdvanve.Size = New System.Drawing.Size(337, 38)
        Me.lblNumberOfLanesToAdvanve.TabIndex = 23
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblCurrentSetting)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lblMachine)
        Me.Panel1.Controls.Add(Me.lblinput10OverTravelTime)
        Me.Panel1.Controls.Add(Me.lblDefaultNumberOfLanes)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblInfo)
        Me.Panel1.Controls.Add(Me.CloseBox)
        Me.Panel1.Controls.Add(Me.Title)
        Me.Panel1.Controls.Add(Me.lblK2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.lblNumberOfLanesToAdvanve)
        Me.Panel1.Controls.Add(Me.btnSetK2)
        Me.Panel1.Controls.Add(Me.lblResultUnwindTine)
        Me.Panel1.Controls.Add(Me.btnSetK3)
        Me.Panel1.Controls.Add(Me.btnead)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(766, 767)
        Me.Panel1.TabIndex = 26
        '
        'lblCurrentSetting
        '
        Me.lblCurrentSetting.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentSetting.ForeColor = System.Drawing.Color.Yellow
        Me.lblCurrentSetting.Location = New System.Drawing.Point(210, 305)
        Me.lblCurrentSetting.Name = "lblCurrentSetting"
        Me.lblCurrentSetting.Size = New System.Drawing.Size(262, 30)
        Me.lblCurrentSetting.TabIndex = 38
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(197, 341)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(286, 30)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Click On A Setting To Apply"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(84, 498)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(566, 30)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "This Screen Requires a Live Connection To Lane Machine"
        '
        'lblMachine
        '
        Me.lblMachine.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMachine.AutoSize = True
        Me.lblMachine.BackColor = System.Drawing.Color.Transparent
        Me.lblMachine.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMachine.ForeColor = System.Drawing.Color.White
        Me.lblMachine.Location = New System.Drawing.Point(-417, 109)
        Me.lblMachine.Name = "lblMachine"
        Me.lblMachine.Size = New System.Drawing.Size(151, 37)
        Me.lblMachine.TabIndex = 35
        Me.lblMachine.Text = "Walker Flex"
        '
        'lblinput10OverTravelTime
        '
        Me.lblinput10OverTravelTime.ForeColor = System.Drawing.Color.White
        Me.lblinput10OverTravelTime.Location = New System.Drawing.Point(337, 688)
        Me.lblinput10OverTravelTime.Name = "lblinput10OverTravelTime"
        Me.lblinput10OverTravelTime.Size = New System.Drawing.Size(337, 38)
        Me.lblinput10OverTravelTime.TabIndex = 34
        '
        'lblDefaultNumberOfLanes
        '
        Me.lblDefaultNumberOfLanes.ForeColor = System.Drawing.Color.White
        Me.lblDefaultNumberOfLanes.Location = New System.Drawing.Point(337, 643)
        Me.lblDefaultNumberOfLanes.Name = "lblDefaultNumberOfLanes"
        Me.lblDefaultNumberOfLanes.Size = New System.Drawing.Size(337, 38)
        Me.lblDefaultNumberOfLanes.TabIndex = 33
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(84, 695)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(248, 33)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Input 10 over travel time"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(84, 647)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(248, 33)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Default Number of lanes"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(84, 598)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(213, 34)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Advance Unwind Time"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(84, 553)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 30)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Unwind Time"
        '
        'ClothSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 30.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(776, 777)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.Name = "ClothSettings"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ClothSettings"
        CType(Me.CloseBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Title As Label
    Friend WithEvents CloseBox As PictureBox
    Friend WithEvents lblK2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents btnSetK2 As Button
    Friend WithEvents btnSetK3 As Button
    Friend WithEvents mOmron As OmronDriver131.Omron.FINSHostLinkCom
    Friend WithEvents lblInfo As Label
    Friend WithEvents lblResultUnwindTine As Label
    Friend WithEvents btnead As Button
    Friend WithEvents lblNumberOfLanesToAdvanve As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblinput10OverTravelTime As Label
    Friend WithEvents lblDefaultNumberOfLanes As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblMachine As Label
    Friend WithEvents lblCurrentSetting As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label5 As Label
End Class
