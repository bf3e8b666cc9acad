<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CleanerDefaultRatio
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
        Me.lbl4 = New DevExpress.XtraEditors.LabelControl()
        Me.Title = New DevExpress.XtraEditors.LabelControl()
        Me.lbl5 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl6 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl8 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl10 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl7 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl33 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl24 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl19 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl36 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl40 = New DevExpress.XtraEditors.LabelControl()
        Me.lbl50 = New DevExpress.XtraEditors.LabelControl()
        Me.lblHelp = New DevExpress.XtraEditors.LabelControl()
        Me.btnOK = New DevExpress.XtraEditors.LabelControl()
        Me.btnCancel = New DevExpress.XtraEditors.LabelControl()
        Me.SuspendLayout()
        '
        'lbl4
        '
        Me.lbl4.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.lbl4.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl4.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl4.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lbl4.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lbl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl4.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl4.Location = New System.Drawing.Point(94, 93)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(79, 61)
        Me.lbl4.TabIndex = 0
        Me.lbl4.Text = "4:1"
        '
        'Title
        '
        Me.Title.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.Title.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.Appearance.ForeColor = System.Drawing.Color.White
        Me.Title.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Title.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.Title.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Title.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.Title.Location = New System.Drawing.Point(0, 0)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(584, 61)
        Me.Title.TabIndex = 1
        Me.Title.Text = "Cleaner Ratio Default Mix For Pattern"
        '
        'lbl5
        '
        Me.lbl5.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.lbl5.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl5.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl5.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lbl5.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lbl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl5.Location = New System.Drawing.Point(94, 160)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Size = New System.Drawing.Size(79, 61)
        Me.lbl5.TabIndex = 2
        Me.lbl5.Text = "5:1"
        '
        'lbl6
        '
        Me.lbl6.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.lbl6.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl6.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl6.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lbl6.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lbl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl6.Location = New System.Drawing.Point(94, 227)
        Me.lbl6.Name = "lbl6"
        Me.lbl6.Size = New System.Drawing.Size(79, 61)
        Me.lbl6.TabIndex = 3
        Me.lbl6.Text = "6:1"
        '
        'lbl8
        '
        Me.lbl8.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.lbl8.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl8.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl8.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lbl8.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lbl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl8.Location = New System.Drawing.Point(190, 160)
        Me.lbl8.Name = "lbl8"
        Me.lbl8.Size = New System.Drawing.Size(79, 61)
        Me.lbl8.TabIndex = 6
        Me.lbl8.Text = "8:1"
        '
        'lbl10
        '
        Me.lbl10.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.lbl10.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl10.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lbl10.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lbl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl10.Location = New System.Drawing.Point(190, 227)
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Size = New System.Drawing.Size(79, 61)
        Me.lbl10.TabIndex = 5
        Me.lbl10.Text = "10:1"
        '
        'lbl7
        '
        Me.lbl7.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.lbl7.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl7.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl7.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lbl7.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lbl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl7.Location = New System.Drawing.Point(190, 93)
        Me.lbl7.Name = "lbl7"
        Me.lbl7.Size = New System.Drawing.Size(79, 61)
        Me.lbl7.TabIndex = 4
        Me.lbl7.Text = "7:1"
        '
        'lbl33
        '
        Me.lbl33.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.lbl33.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl33.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl33.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lbl33.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lbl33.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl33.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl33.Location = New System.Drawing.Point(285, 227)
        Me.lbl33.Name = "lbl33"
        Me.lbl33.Size = New System.Drawing.Size(79, 61)
        Me.lbl33.TabIndex = 9
        Me.lbl33.Text = "33:1"
        '
        'lbl24
        '
        Me.lbl24.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.lbl24.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl24.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl24.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lbl24.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lbl24.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl24.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl24.Location = New System.Drawing.Point(285, 160)
        Me.lbl24.Name = "lbl24"
        Me.lbl24.Size = New System.Drawing.Size(79, 61)
        Me.lbl24.TabIndex = 8
        Me.lbl24.Text = "24:1"
        '
        'lbl19
        '
        Me.lbl19.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.lbl19.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl19.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl19.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lbl19.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lbl19.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl19.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl19.Location = New System.Drawing.Point(285, 93)
        Me.lbl19.Name = "lbl19"
        Me.lbl19.Size = New System.Drawing.Size(79, 61)
        Me.lbl19.TabIndex = 7
        Me.lbl19.Text = "19:1"
        '
        'lbl36
        '
        Me.lbl36.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.lbl36.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl36.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl36.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lbl36.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lbl36.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl36.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl36.Location = New System.Drawing.Point(380, 93)
        Me.lbl36.Name = "lbl36"
        Me.lbl36.Size = New System.Drawing.Size(79, 61)
        Me.lbl36.TabIndex = 12
        Me.lbl36.Text = "36.5:1"
        '
        'lbl40
        '
        Me.lbl40.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.lbl40.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl40.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl40.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lbl40.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lbl40.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl40.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl40.Location = New System.Drawing.Point(380, 160)
        Me.lbl40.Name = "lbl40"
        Me.lbl40.Size = New System.Drawing.Size(79, 61)
        Me.lbl40.TabIndex = 11
        Me.lbl40.Text = "40:1"
        '
        'lbl50
        '
        Me.lbl50.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.lbl50.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl50.Appearance.ForeColor = System.Drawing.Color.White
        Me.lbl50.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lbl50.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lbl50.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lbl50.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lbl50.Location = New System.Drawing.Point(380, 227)
        Me.lbl50.Name = "lbl50"
        Me.lbl50.Size = New System.Drawing.Size(79, 61)
        Me.lbl50.TabIndex = 10
        Me.lbl50.Text = "50:1"
        '
        'lblHelp
        '
        Me.lblHelp.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.lblHelp.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblHelp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblHelp.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblHelp.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lblHelp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblHelp.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblHelp.Location = New System.Drawing.Point(37, 294)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(503, 140)
        Me.lblHelp.TabIndex = 13
        Me.lblHelp.Text = "6:1"
        '
        'btnOK
        '
        Me.btnOK.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnOK.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnOK.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnOK.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnOK.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnOK.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnOK.Location = New System.Drawing.Point(37, 440)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(118, 61)
        Me.btnOK.TabIndex = 14
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnCancel.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnCancel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnCancel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnCancel.Location = New System.Drawing.Point(422, 440)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(118, 61)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "CANCEL"
        '
        'CleanerDefaultRatio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(584, 516)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.lbl36)
        Me.Controls.Add(Me.lbl40)
        Me.Controls.Add(Me.lbl50)
        Me.Controls.Add(Me.lbl33)
        Me.Controls.Add(Me.lbl24)
        Me.Controls.Add(Me.lbl19)
        Me.Controls.Add(Me.lbl8)
        Me.Controls.Add(Me.lbl10)
        Me.Controls.Add(Me.lbl7)
        Me.Controls.Add(Me.lbl6)
        Me.Controls.Add(Me.lbl5)
        Me.Controls.Add(Me.Title)
        Me.Controls.Add(Me.lbl4)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "CleanerDefaultRatio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CleanerMainRatio"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Title As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl33 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl36 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl40 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl50 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHelp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnOK As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.LabelControl
End Class
