<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DesignHelp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DesignHelp))
        Me.lblHelp = New DevExpress.XtraRichEdit.RichEditControl()
        Me.SuspendLayout()
        '
        'lblHelp
        '
        Me.lblHelp.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.lblHelp.Appearance.Text.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.Appearance.Text.Options.UseFont = True
        Me.lblHelp.Appearance.Text.Options.UseTextOptions = True
        Me.lblHelp.Appearance.Text.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblHelp.Appearance.Text.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblHelp.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Options.Fields.UseCurrentCultureDateTimeFormat = False
        Me.lblHelp.Options.MailMerge.KeepLastParagraph = False
        Me.lblHelp.Size = New System.Drawing.Size(302, 490)
        Me.lblHelp.TabIndex = 0
        Me.lblHelp.Text = "RichEditControl1"
        '
        'DesignHelp
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(302, 490)
        Me.Controls.Add(Me.lblHelp)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DesignHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Design Help"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHelp As DevExpress.XtraRichEdit.RichEditControl

End Class
