<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BufferSpeeds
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblSpeed1 = New System.Windows.Forms.Label()
        Me.numSpeed1 = New System.Windows.Forms.NumericUpDown()
        Me.lblSpeed2 = New System.Windows.Forms.Label()
        Me.numSpeed2 = New System.Windows.Forms.NumericUpDown()
        Me.lblSpeed3 = New System.Windows.Forms.Label()
        Me.numSpeed3 = New System.Windows.Forms.NumericUpDown()
        Me.lblSpeed4 = New System.Windows.Forms.Label()
        Me.numSpeed4 = New System.Windows.Forms.NumericUpDown()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.numSpeed1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpeed2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpeed3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSpeed4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(20, 15)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(320, 30)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Buffer Speeds (RPM)"
        '
        'lblSpeed1
        '
        Me.lblSpeed1.BackColor = System.Drawing.Color.Transparent
        Me.lblSpeed1.Font = New System.Drawing.Font("Segoe UI Semibold", 12!, System.Drawing.FontStyle.Bold)
        Me.lblSpeed1.ForeColor = System.Drawing.Color.White
        Me.lblSpeed1.Location = New System.Drawing.Point(20, 55)
        Me.lblSpeed1.Name = "lblSpeed1"
        Me.lblSpeed1.Size = New System.Drawing.Size(180, 33)
        Me.lblSpeed1.TabIndex = 1
        Me.lblSpeed1.Text = "Buffer Speed 1"
        '
        'numSpeed1
        '
        Me.numSpeed1.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.numSpeed1.Location = New System.Drawing.Point(220, 55)
        Me.numSpeed1.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numSpeed1.Name = "numSpeed1"
        Me.numSpeed1.Size = New System.Drawing.Size(120, 33)
        Me.numSpeed1.TabIndex = 2
        '
        'lblSpeed2
        '
        Me.lblSpeed2.BackColor = System.Drawing.Color.Transparent
        Me.lblSpeed2.Font = New System.Drawing.Font("Segoe UI Semibold", 12!, System.Drawing.FontStyle.Bold)
        Me.lblSpeed2.ForeColor = System.Drawing.Color.White
        Me.lblSpeed2.Location = New System.Drawing.Point(20, 100)
        Me.lblSpeed2.Name = "lblSpeed2"
        Me.lblSpeed2.Size = New System.Drawing.Size(180, 33)
        Me.lblSpeed2.TabIndex = 3
        Me.lblSpeed2.Text = "Buffer Speed 2"
        '
        'numSpeed2
        '
        Me.numSpeed2.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.numSpeed2.Location = New System.Drawing.Point(220, 100)
        Me.numSpeed2.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numSpeed2.Name = "numSpeed2"
        Me.numSpeed2.Size = New System.Drawing.Size(120, 33)
        Me.numSpeed2.TabIndex = 4
        '
        'lblSpeed3
        '
        Me.lblSpeed3.BackColor = System.Drawing.Color.Transparent
        Me.lblSpeed3.Font = New System.Drawing.Font("Segoe UI Semibold", 12!, System.Drawing.FontStyle.Bold)
        Me.lblSpeed3.ForeColor = System.Drawing.Color.White
        Me.lblSpeed3.Location = New System.Drawing.Point(20, 145)
        Me.lblSpeed3.Name = "lblSpeed3"
        Me.lblSpeed3.Size = New System.Drawing.Size(180, 33)
        Me.lblSpeed3.TabIndex = 5
        Me.lblSpeed3.Text = "Buffer Speed 3"
        '
        'numSpeed3
        '
        Me.numSpeed3.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.numSpeed3.Location = New System.Drawing.Point(220, 145)
        Me.numSpeed3.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numSpeed3.Name = "numSpeed3"
        Me.numSpeed3.Size = New System.Drawing.Size(120, 33)
        Me.numSpeed3.TabIndex = 6
        '
        'lblSpeed4
        '
        Me.lblSpeed4.BackColor = System.Drawing.Color.Transparent
        Me.lblSpeed4.Font = New System.Drawing.Font("Segoe UI Semibold", 12!, System.Drawing.FontStyle.Bold)
        Me.lblSpeed4.ForeColor = System.Drawing.Color.White
        Me.lblSpeed4.Location = New System.Drawing.Point(20, 190)
        Me.lblSpeed4.Name = "lblSpeed4"
        Me.lblSpeed4.Size = New System.Drawing.Size(180, 33)
        Me.lblSpeed4.TabIndex = 7
        Me.lblSpeed4.Text = "Buffer Speed 4"
        '
        'numSpeed4
        '
        Me.numSpeed4.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.numSpeed4.Location = New System.Drawing.Point(220, 190)
        Me.numSpeed4.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numSpeed4.Name = "numSpeed4"
        Me.numSpeed4.Size = New System.Drawing.Size(120, 33)
        Me.numSpeed4.TabIndex = 8
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.DimGray
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(20, 240)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(140, 40)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.DimGray
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(200, 240)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(140, 40)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'BufferSpeeds
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(360, 300)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblSpeed1)
        Me.Controls.Add(Me.numSpeed1)
        Me.Controls.Add(Me.lblSpeed2)
        Me.Controls.Add(Me.numSpeed2)
        Me.Controls.Add(Me.lblSpeed3)
        Me.Controls.Add(Me.numSpeed3)
        Me.Controls.Add(Me.lblSpeed4)
        Me.Controls.Add(Me.numSpeed4)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "BufferSpeeds"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BufferSpeeds"
        CType(Me.numSpeed1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpeed2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpeed3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSpeed4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblSpeed1 As System.Windows.Forms.Label
    Friend WithEvents numSpeed1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSpeed2 As System.Windows.Forms.Label
    Friend WithEvents numSpeed2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSpeed3 As System.Windows.Forms.Label
    Friend WithEvents numSpeed3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSpeed4 As System.Windows.Forms.Label
    Friend WithEvents numSpeed4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
