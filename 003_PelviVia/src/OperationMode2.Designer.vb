<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OperationMode2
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
        Me.Title = New System.Windows.Forms.Label()
        Me.lblHelp3 = New System.Windows.Forms.Label()
        Me.lblHelp2 = New System.Windows.Forms.Label()
        Me.lblHelp1 = New System.Windows.Forms.Label()
        Me.lblOnlyClean = New System.Windows.Forms.Label()
        Me.lblOnlyDust = New System.Windows.Forms.Label()
        Me.lblOnlyCondition = New System.Windows.Forms.Label()
        Me.lblCleanAndCondition = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Title
        '
        Me.Title.BackColor = System.Drawing.Color.Transparent
        Me.Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.Title.Font = New System.Drawing.Font("Segoe UI", 20.0!, System.Drawing.FontStyle.Bold)
        Me.Title.ForeColor = System.Drawing.Color.White
        Me.Title.Location = New System.Drawing.Point(0, 0)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(672, 41)
        Me.Title.TabIndex = 21
        Me.Title.Text = "Select Operation Mode"
        Me.Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHelp3
        '
        Me.lblHelp3.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblHelp3.ForeColor = System.Drawing.Color.White
        Me.lblHelp3.Location = New System.Drawing.Point(322, 251)
        Me.lblHelp3.Name = "lblHelp3"
        Me.lblHelp3.Size = New System.Drawing.Size(325, 81)
        Me.lblHelp3.TabIndex = 29
        Me.lblHelp3.Text = "Label1"
        '
        'lblHelp2
        '
        Me.lblHelp2.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblHelp2.ForeColor = System.Drawing.Color.White
        Me.lblHelp2.Location = New System.Drawing.Point(322, 146)
        Me.lblHelp2.Name = "lblHelp2"
        Me.lblHelp2.Size = New System.Drawing.Size(325, 71)
        Me.lblHelp2.TabIndex = 28
        Me.lblHelp2.Text = "Label1"
        '
        'lblHelp1
        '
        Me.lblHelp1.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblHelp1.ForeColor = System.Drawing.Color.White
        Me.lblHelp1.Location = New System.Drawing.Point(322, 52)
        Me.lblHelp1.Name = "lblHelp1"
        Me.lblHelp1.Size = New System.Drawing.Size(325, 77)
        Me.lblHelp1.TabIndex = 27
        Me.lblHelp1.Text = "Label1"
        '
        'lblOnlyClean
        '
        Me.lblOnlyClean.BackColor = System.Drawing.Color.Transparent
        Me.lblOnlyClean.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOnlyClean.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblOnlyClean.ForeColor = System.Drawing.Color.White
        Me.lblOnlyClean.Location = New System.Drawing.Point(12, 281)
        Me.lblOnlyClean.Name = "lblOnlyClean"
        Me.lblOnlyClean.Size = New System.Drawing.Size(268, 51)
        Me.lblOnlyClean.TabIndex = 26
        Me.lblOnlyClean.Tag = "2"
        Me.lblOnlyClean.Text = "Only Clean The  Lane"
        Me.lblOnlyClean.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOnlyDust
        '
        Me.lblOnlyDust.BackColor = System.Drawing.Color.Transparent
        Me.lblOnlyDust.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOnlyDust.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblOnlyDust.ForeColor = System.Drawing.Color.White
        Me.lblOnlyDust.Location = New System.Drawing.Point(12, 206)
        Me.lblOnlyDust.Name = "lblOnlyDust"
        Me.lblOnlyDust.Size = New System.Drawing.Size(268, 51)
        Me.lblOnlyDust.TabIndex = 25
        Me.lblOnlyDust.Tag = "8"
        Me.lblOnlyDust.Text = "Only Dust The  Lane"
        Me.lblOnlyDust.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOnlyCondition
        '
        Me.lblOnlyCondition.BackColor = System.Drawing.Color.Transparent
        Me.lblOnlyCondition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOnlyCondition.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblOnlyCondition.ForeColor = System.Drawing.Color.White
        Me.lblOnlyCondition.Location = New System.Drawing.Point(12, 131)
        Me.lblOnlyCondition.Name = "lblOnlyCondition"
        Me.lblOnlyCondition.Size = New System.Drawing.Size(268, 51)
        Me.lblOnlyCondition.TabIndex = 24
        Me.lblOnlyCondition.Tag = "4"
        Me.lblOnlyCondition.Text = "Only Condition The  Lane"
        Me.lblOnlyCondition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCleanAndCondition
        '
        Me.lblCleanAndCondition.BackColor = System.Drawing.Color.Transparent
        Me.lblCleanAndCondition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCleanAndCondition.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblCleanAndCondition.ForeColor = System.Drawing.Color.White
        Me.lblCleanAndCondition.Location = New System.Drawing.Point(12, 56)
        Me.lblCleanAndCondition.Name = "lblCleanAndCondition"
        Me.lblCleanAndCondition.Size = New System.Drawing.Size(268, 51)
        Me.lblCleanAndCondition.TabIndex = 23
        Me.lblCleanAndCondition.Tag = "1"
        Me.lblCleanAndCondition.Text = "Clean And Condition The  Lane"
        Me.lblCleanAndCondition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.btnOK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(12, 357)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(130, 51)
        Me.btnOK.TabIndex = 30
        Me.btnOK.Tag = "2"
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(517, 357)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(130, 51)
        Me.btnCancel.TabIndex = 31
        Me.btnCancel.Tag = "2"
        Me.btnCancel.Text = "CANCEL"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OperationMode2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(672, 422)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblHelp3)
        Me.Controls.Add(Me.lblHelp2)
        Me.Controls.Add(Me.lblHelp1)
        Me.Controls.Add(Me.lblOnlyClean)
        Me.Controls.Add(Me.lblOnlyDust)
        Me.Controls.Add(Me.lblOnlyCondition)
        Me.Controls.Add(Me.lblCleanAndCondition)
        Me.Controls.Add(Me.Title)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OperationMode2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Title As System.Windows.Forms.Label
    Friend WithEvents lblHelp3 As System.Windows.Forms.Label
    Friend WithEvents lblHelp2 As System.Windows.Forms.Label
    Friend WithEvents lblHelp1 As System.Windows.Forms.Label
    Friend WithEvents lblOnlyClean As System.Windows.Forms.Label
    Friend WithEvents lblOnlyDust As System.Windows.Forms.Label
    Friend WithEvents lblOnlyCondition As System.Windows.Forms.Label
    Friend WithEvents lblCleanAndCondition As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Label
End Class
