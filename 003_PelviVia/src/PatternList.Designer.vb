<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PatternList
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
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
        Me.lstPatterns = New DevExpress.XtraEditors.ListBoxControl()
        Me.btnOpen = New DevExpress.XtraEditors.LabelControl()
        Me.btnCancel = New DevExpress.XtraEditors.LabelControl()
        CType(Me.lstPatterns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstPatterns
        '
        Me.lstPatterns.Appearance.BackColor = System.Drawing.Color.Black
        Me.lstPatterns.Appearance.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPatterns.Appearance.ForeColor = System.Drawing.Color.White
        Me.lstPatterns.Appearance.Options.UseBackColor = True
        Me.lstPatterns.Appearance.Options.UseFont = True
        Me.lstPatterns.Appearance.Options.UseForeColor = True
        Me.lstPatterns.Dock = System.Windows.Forms.DockStyle.Top
        Me.lstPatterns.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Skin
        Me.lstPatterns.Location = New System.Drawing.Point(0, 0)
        Me.lstPatterns.Name = "lstPatterns"
        Me.lstPatterns.Size = New System.Drawing.Size(290, 179)
        Me.lstPatterns.TabIndex = 0
        '
        'btnOpen
        '
        Me.btnOpen.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnOpen.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpen.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnOpen.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnOpen.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnOpen.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnOpen.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnOpen.Location = New System.Drawing.Point(0, 179)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(75, 45)
        Me.btnOpen.TabIndex = 189
        Me.btnOpen.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnCancel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnCancel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnCancel.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnCancel.Location = New System.Drawing.Point(204, 179)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(86, 45)
        Me.btnCancel.TabIndex = 190
        Me.btnCancel.Text = "Cancel"
        '
        'PatternList
        '
        Me.Appearance.BackColor = System.Drawing.Color.Black
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(290, 224)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.lstPatterns)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "PatternList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select a Pattern From The List"
        CType(Me.lstPatterns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstPatterns As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents btnOpen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.LabelControl
End Class
