<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectCleanerPercent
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
        Me.gbPercent = New System.Windows.Forms.GroupBox()
        Me.rd55 = New System.Windows.Forms.RadioButton()
        Me.rd45 = New System.Windows.Forms.RadioButton()
        Me.rd35 = New System.Windows.Forms.RadioButton()
        Me.rd25 = New System.Windows.Forms.RadioButton()
        Me.rd15 = New System.Windows.Forms.RadioButton()
        Me.rd5 = New System.Windows.Forms.RadioButton()
        Me.rdNormal = New System.Windows.Forms.RadioButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.gbPercent.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbPercent
        '
        Me.gbPercent.BackColor = System.Drawing.Color.Transparent
        Me.gbPercent.Controls.Add(Me.rd55)
        Me.gbPercent.Controls.Add(Me.rd45)
        Me.gbPercent.Controls.Add(Me.rd35)
        Me.gbPercent.Controls.Add(Me.rd25)
        Me.gbPercent.Controls.Add(Me.rd15)
        Me.gbPercent.Controls.Add(Me.rd5)
        Me.gbPercent.Controls.Add(Me.rdNormal)
        Me.gbPercent.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbPercent.ForeColor = System.Drawing.Color.White
        Me.gbPercent.Location = New System.Drawing.Point(23, 34)
        Me.gbPercent.Name = "gbPercent"
        Me.gbPercent.Size = New System.Drawing.Size(354, 363)
        Me.gbPercent.TabIndex = 0
        Me.gbPercent.TabStop = False
        Me.gbPercent.Text = "Select Cleaner Volume Percent On Back Ends"
        '
        'rd55
        '
        Me.rd55.AutoSize = True
        Me.rd55.Location = New System.Drawing.Point(36, 306)
        Me.rd55.Name = "rd55"
        Me.rd55.Size = New System.Drawing.Size(59, 25)
        Me.rd55.TabIndex = 6
        Me.rd55.TabStop = True
        Me.rd55.Text = "55%"
        Me.rd55.UseVisualStyleBackColor = True
        '
        'rd45
        '
        Me.rd45.AutoSize = True
        Me.rd45.Location = New System.Drawing.Point(36, 262)
        Me.rd45.Name = "rd45"
        Me.rd45.Size = New System.Drawing.Size(59, 25)
        Me.rd45.TabIndex = 5
        Me.rd45.TabStop = True
        Me.rd45.Text = "45%"
        Me.rd45.UseVisualStyleBackColor = True
        '
        'rd35
        '
        Me.rd35.AutoSize = True
        Me.rd35.Location = New System.Drawing.Point(36, 218)
        Me.rd35.Name = "rd35"
        Me.rd35.Size = New System.Drawing.Size(59, 25)
        Me.rd35.TabIndex = 4
        Me.rd35.TabStop = True
        Me.rd35.Text = "35%"
        Me.rd35.UseVisualStyleBackColor = True
        '
        'rd25
        '
        Me.rd25.AutoSize = True
        Me.rd25.Location = New System.Drawing.Point(36, 174)
        Me.rd25.Name = "rd25"
        Me.rd25.Size = New System.Drawing.Size(59, 25)
        Me.rd25.TabIndex = 3
        Me.rd25.TabStop = True
        Me.rd25.Text = "25%"
        Me.rd25.UseVisualStyleBackColor = True
        '
        'rd15
        '
        Me.rd15.AutoSize = True
        Me.rd15.Location = New System.Drawing.Point(36, 130)
        Me.rd15.Name = "rd15"
        Me.rd15.Size = New System.Drawing.Size(59, 25)
        Me.rd15.TabIndex = 2
        Me.rd15.TabStop = True
        Me.rd15.Text = "15%"
        Me.rd15.UseVisualStyleBackColor = True
        '
        'rd5
        '
        Me.rd5.AutoSize = True
        Me.rd5.Location = New System.Drawing.Point(36, 86)
        Me.rd5.Name = "rd5"
        Me.rd5.Size = New System.Drawing.Size(50, 25)
        Me.rd5.TabIndex = 1
        Me.rd5.TabStop = True
        Me.rd5.Text = "5%"
        Me.rd5.UseVisualStyleBackColor = True
        '
        'rdNormal
        '
        Me.rdNormal.AutoSize = True
        Me.rdNormal.Location = New System.Drawing.Point(36, 42)
        Me.rdNormal.Name = "rdNormal"
        Me.rdNormal.Size = New System.Drawing.Size(81, 25)
        Me.rdNormal.TabIndex = 0
        Me.rdNormal.TabStop = True
        Me.rdNormal.Text = "Normal"
        Me.rdNormal.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(223, 403)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(133, 55)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Green
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(23, 403)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(141, 55)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'SelectCleanerPercent
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImage = Global.PelviVia.My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(391, 468)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.gbPercent)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SelectCleanerPercent"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.gbPercent.ResumeLayout(False)
        Me.gbPercent.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbPercent As System.Windows.Forms.GroupBox
    Friend WithEvents rd25 As System.Windows.Forms.RadioButton
    Friend WithEvents rd15 As System.Windows.Forms.RadioButton
    Friend WithEvents rd5 As System.Windows.Forms.RadioButton
    Friend WithEvents rdNormal As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents rd55 As System.Windows.Forms.RadioButton
    Friend WithEvents rd45 As System.Windows.Forms.RadioButton
    Friend WithEvents rd35 As System.Windows.Forms.RadioButton
End Class
