<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectDays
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
        Me.chkMon = New System.Windows.Forms.CheckBox()
        Me.chkTues = New System.Windows.Forms.CheckBox()
        Me.chkWed = New System.Windows.Forms.CheckBox()
        Me.chkThurs = New System.Windows.Forms.CheckBox()
        Me.chkFri = New System.Windows.Forms.CheckBox()
        Me.chkSat = New System.Windows.Forms.CheckBox()
        Me.chkSun = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(20, 15)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(340, 30)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Send To These Days"
        '
        'chkMon
        '
        Me.chkMon.BackColor = System.Drawing.Color.Transparent
        Me.chkMon.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.chkMon.ForeColor = System.Drawing.Color.White
        Me.chkMon.Location = New System.Drawing.Point(20, 55)
        Me.chkMon.Name = "chkMon"
        Me.chkMon.Size = New System.Drawing.Size(160, 32)
        Me.chkMon.TabIndex = 1
        Me.chkMon.Text = "Monday"
        Me.chkMon.UseVisualStyleBackColor = False
        '
        'chkTues
        '
        Me.chkTues.BackColor = System.Drawing.Color.Transparent
        Me.chkTues.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.chkTues.ForeColor = System.Drawing.Color.White
        Me.chkTues.Location = New System.Drawing.Point(200, 55)
        Me.chkTues.Name = "chkTues"
        Me.chkTues.Size = New System.Drawing.Size(160, 32)
        Me.chkTues.TabIndex = 2
        Me.chkTues.Text = "Tuesday"
        Me.chkTues.UseVisualStyleBackColor = False
        '
        'chkWed
        '
        Me.chkWed.BackColor = System.Drawing.Color.Transparent
        Me.chkWed.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.chkWed.ForeColor = System.Drawing.Color.White
        Me.chkWed.Location = New System.Drawing.Point(20, 95)
        Me.chkWed.Name = "chkWed"
        Me.chkWed.Size = New System.Drawing.Size(160, 32)
        Me.chkWed.TabIndex = 3
        Me.chkWed.Text = "Wednesday"
        Me.chkWed.UseVisualStyleBackColor = False
        '
        'chkThurs
        '
        Me.chkThurs.BackColor = System.Drawing.Color.Transparent
        Me.chkThurs.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.chkThurs.ForeColor = System.Drawing.Color.White
        Me.chkThurs.Location = New System.Drawing.Point(200, 95)
        Me.chkThurs.Name = "chkThurs"
        Me.chkThurs.Size = New System.Drawing.Size(160, 32)
        Me.chkThurs.TabIndex = 4
        Me.chkThurs.Text = "Thursday"
        Me.chkThurs.UseVisualStyleBackColor = False
        '
        'chkFri
        '
        Me.chkFri.BackColor = System.Drawing.Color.Transparent
        Me.chkFri.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.chkFri.ForeColor = System.Drawing.Color.White
        Me.chkFri.Location = New System.Drawing.Point(20, 135)
        Me.chkFri.Name = "chkFri"
        Me.chkFri.Size = New System.Drawing.Size(160, 32)
        Me.chkFri.TabIndex = 5
        Me.chkFri.Text = "Friday"
        Me.chkFri.UseVisualStyleBackColor = False
        '
        'chkSat
        '
        Me.chkSat.BackColor = System.Drawing.Color.Transparent
        Me.chkSat.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.chkSat.ForeColor = System.Drawing.Color.White
        Me.chkSat.Location = New System.Drawing.Point(200, 135)
        Me.chkSat.Name = "chkSat"
        Me.chkSat.Size = New System.Drawing.Size(160, 32)
        Me.chkSat.TabIndex = 6
        Me.chkSat.Text = "Saturday"
        Me.chkSat.UseVisualStyleBackColor = False
        '
        'chkSun
        '
        Me.chkSun.BackColor = System.Drawing.Color.Transparent
        Me.chkSun.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.chkSun.ForeColor = System.Drawing.Color.White
        Me.chkSun.Location = New System.Drawing.Point(20, 175)
        Me.chkSun.Name = "chkSun"
        Me.chkSun.Size = New System.Drawing.Size(160, 32)
        Me.chkSun.TabIndex = 7
        Me.chkSun.Text = "Sunday"
        Me.chkSun.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.DimGray
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(20, 225)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(140, 40)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.DimGray
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(200, 225)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(140, 40)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'SelectDays
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(360, 285)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.chkMon)
        Me.Controls.Add(Me.chkTues)
        Me.Controls.Add(Me.chkWed)
        Me.Controls.Add(Me.chkThurs)
        Me.Controls.Add(Me.chkFri)
        Me.Controls.Add(Me.chkSat)
        Me.Controls.Add(Me.chkSun)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "SelectDays"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SelectDays"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents chkMon As System.Windows.Forms.CheckBox
    Friend WithEvents chkTues As System.Windows.Forms.CheckBox
    Friend WithEvents chkWed As System.Windows.Forms.CheckBox
    Friend WithEvents chkThurs As System.Windows.Forms.CheckBox
    Friend WithEvents chkFri As System.Windows.Forms.CheckBox
    Friend WithEvents chkSat As System.Windows.Forms.CheckBox
    Friend WithEvents chkSun As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
