<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HR_Modifier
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblAlert = New System.Windows.Forms.Label()
        Me.btnWrite = New System.Windows.Forms.Button()
        Me.btnRead = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtReadValue = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtReadAddress = New System.Windows.Forms.TextBox()
        Me.lblStartAddress = New System.Windows.Forms.Label()
        Me.lblWriteValue = New System.Windows.Forms.Label()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.txtWriteAddress = New System.Windows.Forms.TextBox()
        Me.lblWriteAddress = New System.Windows.Forms.Label()
        Me.Title = New System.Windows.Forms.Label()
        Me.mOmron = New OmronDriver131.Omron.FINSHostLinkCom(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblAlert)
        Me.Panel1.Controls.Add(Me.btnWrite)
        Me.Panel1.Controls.Add(Me.btnRead)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.txtReadValue)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtReadAddress)
        Me.Panel1.Controls.Add(Me.lblStartAddress)
        Me.Panel1.Controls.Add(Me.lblWriteValue)
        Me.Panel1.Controls.Add(Me.txtValue)
        Me.Panel1.Controls.Add(Me.txtWriteAddress)
        Me.Panel1.Controls.Add(Me.lblWriteAddress)
        Me.Panel1.Controls.Add(Me.Title)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(550, 288)
        Me.Panel1.TabIndex = 0
        '
        'lblAlert
        '
        Me.lblAlert.BackColor = System.Drawing.Color.Transparent
        Me.lblAlert.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblAlert.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlert.ForeColor = System.Drawing.Color.White
        Me.lblAlert.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAlert.Location = New System.Drawing.Point(5, 262)
        Me.lblAlert.Name = "lblAlert"
        Me.lblAlert.Size = New System.Drawing.Size(540, 21)
        Me.lblAlert.TabIndex = 63
        Me.lblAlert.Text = "DO NOT TOUCH THIS FEATURE WITHOUT JALMERIA SUPPORT"
        Me.lblAlert.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnWrite
        '
        Me.btnWrite.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.btnWrite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnWrite.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWrite.ForeColor = System.Drawing.Color.White
        Me.btnWrite.Location = New System.Drawing.Point(283, 181)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(219, 40)
        Me.btnWrite.TabIndex = 62
        Me.btnWrite.Text = "Write"
        Me.btnWrite.UseVisualStyleBackColor = True
        '
        'btnRead
        '
        Me.btnRead.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.btnRead.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRead.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRead.ForeColor = System.Drawing.Color.White
        Me.btnRead.Location = New System.Drawing.Point(32, 181)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(219, 40)
        Me.btnRead.TabIndex = 61
        Me.btnRead.Text = "Read"
        Me.btnRead.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.BackgroundImage = My.Resources.Resources.Cancel
        Me.btnCancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(520, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(25, 22)
        Me.btnCancel.TabIndex = 33
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'txtReadValue
        '
        Me.txtReadValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtReadValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtReadValue.Location = New System.Drawing.Point(151, 124)
        Me.txtReadValue.Name = "txtReadValue"
        Me.txtReadValue.ReadOnly = True
        Me.txtReadValue.Size = New System.Drawing.Size(100, 26)
        Me.txtReadValue.TabIndex = 32
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(26, 132)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 21)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Read Value"
        '
        'txtReadAddress
        '
        Me.txtReadAddress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtReadAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtReadAddress.Location = New System.Drawing.Point(151, 76)
        Me.txtReadAddress.Name = "txtReadAddress"
        Me.txtReadAddress.Size = New System.Drawing.Size(100, 26)
        Me.txtReadAddress.TabIndex = 30
        '
        'lblStartAddress
        '
        Me.lblStartAddress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStartAddress.AutoSize = True
        Me.lblStartAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblStartAddress.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartAddress.ForeColor = System.Drawing.Color.White
        Me.lblStartAddress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStartAddress.Location = New System.Drawing.Point(26, 84)
        Me.lblStartAddress.Name = "lblStartAddress"
        Me.lblStartAddress.Size = New System.Drawing.Size(111, 21)
        Me.lblStartAddress.TabIndex = 29
        Me.lblStartAddress.Text = "Read Address"
        '
        'lblWriteValue
        '
        Me.lblWriteValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblWriteValue.AutoSize = True
        Me.lblWriteValue.BackColor = System.Drawing.Color.Transparent
        Me.lblWriteValue.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWriteValue.ForeColor = System.Drawing.Color.White
        Me.lblWriteValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWriteValue.Location = New System.Drawing.Point(294, 124)
        Me.lblWriteValue.Name = "lblWriteValue"
        Me.lblWriteValue.Size = New System.Drawing.Size(93, 21)
        Me.lblWriteValue.TabIndex = 28
        Me.lblWriteValue.Text = "Write Value"
        '
        'txtValue
        '
        Me.txtValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtValue.Location = New System.Drawing.Point(402, 116)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(100, 26)
        Me.txtValue.TabIndex = 27
        '
        'txtWriteAddress
        '
        Me.txtWriteAddress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtWriteAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtWriteAddress.Location = New System.Drawing.Point(402, 68)
        Me.txtWriteAddress.Name = "txtWriteAddress"
        Me.txtWriteAddress.Size = New System.Drawing.Size(100, 26)
        Me.txtWriteAddress.TabIndex = 26
        '
        'lblWriteAddress
        '
        Me.lblWriteAddress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblWriteAddress.AutoSize = True
        Me.lblWriteAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblWriteAddress.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWriteAddress.ForeColor = System.Drawing.Color.White
        Me.lblWriteAddress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWriteAddress.Location = New System.Drawing.Point(277, 76)
        Me.lblWriteAddress.Name = "lblWriteAddress"
        Me.lblWriteAddress.Size = New System.Drawing.Size(114, 21)
        Me.lblWriteAddress.TabIndex = 25
        Me.lblWriteAddress.Text = "Write Address"
        '
        'Title
        '
        Me.Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.Title.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.White
        Me.Title.Location = New System.Drawing.Point(5, 5)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(540, 32)
        Me.Title.TabIndex = 1
        Me.Title.Text = "HR Modifier"
        Me.Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(126, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(332, 21)
        Me.Label2.TabIndex = 64
        Me.Label2.Text = "IMPORTANT: Address Format Example: 12.10"
        '
        'HR_Modifier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(560, 298)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "HR_Modifier"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DataMemoryModifier"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents txtReadValue As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtReadAddress As TextBox
    Friend WithEvents lblStartAddress As Label
    Friend WithEvents lblWriteValue As Label
    Friend WithEvents txtValue As TextBox
    Friend WithEvents txtWriteAddress As TextBox
    Friend WithEvents lblWriteAddress As Label
    Friend WithEvents Title As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnWrite As Button
    Friend WithEvents btnRead As Button
    Friend WithEvents mOmron As OmronDriver131.Omron.FINSHostLinkCom
    Friend WithEvents lblAlert As Label
    Friend WithEvents Label2 As Label
End Class
