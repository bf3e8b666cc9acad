<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pSettings_Report
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.Header = New PelviVia.Header()
        Me.Spread = New DevExpress.XtraSpreadsheet.SpreadsheetControl()
        Me.btnPrint = New DevExpress.XtraEditors.LabelControl()
        Me.btnPDF = New DevExpress.XtraEditors.LabelControl()
        Me.SuspendLayout()
        '
        'Header
        '
        Me.Header.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.Header.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header.Appearance.Options.UseBackColor = True
        Me.Header.Appearance.Options.UseFont = True
        Me.Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header.Cursor = System.Windows.Forms.Cursors.Default
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.MaximizeButtonVisible = False
        Me.Header.MinimizeButtonVisible = False
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1022, 47)
        Me.Header.TabIndex = 0
        Me.Header.Title = "SETTINGS REPORT"
        '
        'Spread
        '
        Me.Spread.AllowDrop = True
        Me.Spread.Location = New System.Drawing.Point(148, 138)
        Me.Spread.Name = "Spread"
        Me.Spread.Options.Culture = New System.Globalization.CultureInfo("en-US")
        Me.Spread.Options.Export.Csv.Culture = New System.Globalization.CultureInfo("")
        Me.Spread.Options.Export.Txt.Culture = New System.Globalization.CultureInfo("")
        Me.Spread.Options.Export.Txt.ValueSeparator = Global.Microsoft.VisualBasic.ChrW(44)
        Me.Spread.Options.Import.Csv.Culture = New System.Globalization.CultureInfo("")
        Me.Spread.Options.Import.ThrowExceptionOnInvalidDocument = False
        Me.Spread.Options.Import.Txt.Culture = New System.Globalization.CultureInfo("")
        Me.Spread.Options.Import.Xls.Password = ""
        Me.Spread.Size = New System.Drawing.Size(687, 528)
        Me.Spread.TabIndex = 1
        Me.Spread.Text = "SpreadsheetControl1"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPrint.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnPrint.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPrint.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPrint.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnPrint.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPrint.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnPrint.Location = New System.Drawing.Point(148, 67)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(170, 49)
        Me.btnPrint.TabIndex = 153
        Me.btnPrint.Text = "Print"
        '
        'btnPDF
        '
        Me.btnPDF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPDF.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnPDF.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPDF.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPDF.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPDF.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnPDF.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPDF.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnPDF.Location = New System.Drawing.Point(665, 67)
        Me.btnPDF.Name = "btnPDF"
        Me.btnPDF.Size = New System.Drawing.Size(170, 49)
        Me.btnPDF.TabIndex = 154
        Me.btnPDF.Text = "Save to PDF"
        '
        'pSettings_Report
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.btnPDF)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Spread)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "pSettings_Report"
        Me.Size = New System.Drawing.Size(1024, 768)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Header As Header
    Friend WithEvents Spread As DevExpress.XtraSpreadsheet.SpreadsheetControl
    Friend WithEvents btnPrint As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPDF As DevExpress.XtraEditors.LabelControl

End Class
