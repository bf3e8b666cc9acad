<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pReadWriteAllPatterns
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
        Dim TextTipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.grd = New FarPoint.Win.Spread.FpSpread()
        Me.btnOpen = New DevExpress.XtraEditors.LabelControl()
        Me.btnRead = New DevExpress.XtraEditors.LabelControl()
        Me.btnWrite = New DevExpress.XtraEditors.LabelControl()
        Me.lblPatNum = New DevExpress.XtraEditors.LabelControl()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.grd_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Header = New PelviVia.Header()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grd
        '
        Me.grd.AccessibleDescription = "grd, Sheet1, Row 0, Column 0, "
        Me.grd.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grd.BackColor = System.Drawing.SystemColors.Control
        Me.grd.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.grd.Location = New System.Drawing.Point(27, 292)
        Me.grd.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grd.Name = "grd"
        Me.grd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grd.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grd_Sheet1})
        Me.grd.Size = New System.Drawing.Size(1058, 851)
        Me.grd.TabIndex = 14
        TextTipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TextTipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TextTipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.grd.TextTipAppearance = TextTipAppearance1
        Me.grd.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnOpen
        '
        Me.btnOpen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOpen.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnOpen.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnOpen.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnOpen.Appearance.Options.UseBorderColor = True
        Me.btnOpen.Appearance.Options.UseFont = True
        Me.btnOpen.Appearance.Options.UseForeColor = True
        Me.btnOpen.Appearance.Options.UseTextOptions = True
        Me.btnOpen.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnOpen.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnOpen.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.btnOpen.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnOpen.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnOpen.Location = New System.Drawing.Point(27, 184)
        Me.btnOpen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(171, 97)
        Me.btnOpen.TabIndex = 63
        Me.btnOpen.Text = "Open All Patterns"
        '
        'btnRead
        '
        Me.btnRead.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRead.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnRead.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnRead.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnRead.Appearance.Options.UseBorderColor = True
        Me.btnRead.Appearance.Options.UseFont = True
        Me.btnRead.Appearance.Options.UseForeColor = True
        Me.btnRead.Appearance.Options.UseTextOptions = True
        Me.btnRead.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRead.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnRead.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.btnRead.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnRead.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnRead.Location = New System.Drawing.Point(462, 184)
        Me.btnRead.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(184, 97)
        Me.btnRead.TabIndex = 64
        Me.btnRead.Text = "Read All  Patterns"
        '
        'btnWrite
        '
        Me.btnWrite.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnWrite.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnWrite.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnWrite.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnWrite.Appearance.Options.UseBorderColor = True
        Me.btnWrite.Appearance.Options.UseFont = True
        Me.btnWrite.Appearance.Options.UseForeColor = True
        Me.btnWrite.Appearance.Options.UseTextOptions = True
        Me.btnWrite.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnWrite.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnWrite.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.btnWrite.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnWrite.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnWrite.Enabled = False
        Me.btnWrite.Location = New System.Drawing.Point(910, 184)
        Me.btnWrite.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(174, 97)
        Me.btnWrite.TabIndex = 65
        Me.btnWrite.Text = "Write All Patterns"
        '
        'lblPatNum
        '
        Me.lblPatNum.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPatNum.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblPatNum.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatNum.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblPatNum.Appearance.Options.UseBorderColor = True
        Me.lblPatNum.Appearance.Options.UseFont = True
        Me.lblPatNum.Appearance.Options.UseForeColor = True
        Me.lblPatNum.Appearance.Options.UseTextOptions = True
        Me.lblPatNum.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblPatNum.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblPatNum.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lblPatNum.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblPatNum.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblPatNum.Location = New System.Drawing.Point(1114, 184)
        Me.lblPatNum.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.lblPatNum.Name = "lblPatNum"
        Me.lblPatNum.Size = New System.Drawing.Size(396, 97)
        Me.lblPatNum.TabIndex = 67
        '
        'lblHelp
        '
        Me.lblHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHelp.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.White
        Me.lblHelp.Location = New System.Drawing.Point(1116, 311)
        Me.lblHelp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(394, 834)
        Me.lblHelp.TabIndex = 68
        Me.lblHelp.Text = "Label1"
        '
        'grd_Sheet1
        '
        Me.grd_Sheet1.Reset()
        Me.grd_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.grd_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grd_Sheet1.ColumnCount = 30
        Me.grd_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Simple1
        Me.grd_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(5).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(6).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(7).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(8).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(8).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.grd_Sheet1.Columns.Get(9).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(10).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(11).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(11).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(12).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(12).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(13).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(13).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(14).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(14).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(15).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(15).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(16).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(16).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(17).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(17).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(18).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(18).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(19).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(19).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(20).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(20).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(21).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(21).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(22).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(22).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(23).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(23).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(24).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(24).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(25).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(25).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(26).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(26).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(27).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(27).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(28).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(28).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(29).BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.Columns.Get(29).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.grd_Sheet1.DefaultStyle.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.grd_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.grd_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.grd_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.grd_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.grd_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine()
        Me.grd_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.grd_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.grd_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.RowHeader.Columns.Get(0).Width = 86.0!
        Me.grd_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.grd_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.grd_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.SheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[On]
        Me.grd_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Header
        '
        Me.Header.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.Header.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header.Appearance.Options.UseBackColor = True
        Me.Header.Appearance.Options.UseFont = True
        Me.Header.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Header.Cursor = System.Windows.Forms.Cursors.Default
        Me.Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header.GoToPage = "TOOLS"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HeaderForeColor = System.Drawing.Color.White
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Margin = New System.Windows.Forms.Padding(6, 9, 6, 9)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1536, 67)
        Me.Header.TabIndex = 0
        Me.Header.Title = "READ WRITE ALL PATTERNS"
        '
        'pReadWriteAllPatterns
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.lblPatNum)
        Me.Controls.Add(Me.btnWrite)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "pReadWriteAllPatterns"
        Me.Size = New System.Drawing.Size(1536, 1359)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header As PelviVia.Header
    Friend WithEvents grd As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grd_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnOpen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRead As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnWrite As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPatNum As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHelp As System.Windows.Forms.Label
End Class
