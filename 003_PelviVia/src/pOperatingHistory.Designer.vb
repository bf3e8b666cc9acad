<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pOperatingHistory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pOperatingHistory))
        Me.Header = New PelviVia.Header()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.grd1 = New FarPoint.Win.Spread.FpSpread()
        Me.grd1_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnRead = New PelviVia.Level2Tile()
        Me.btnReport = New PelviVia.Level2Tile()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        CType(Me.grd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd1_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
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
        Me.Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header.GoToPage = "HISTORY MONITOR"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HeaderForeColor = System.Drawing.Color.White
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 41)
        Me.Header.TabIndex = 0
        Me.Header.Title = "OPERATING HISTORY"
        '
        'lblHelp
        '
        Me.lblHelp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblHelp.ForeColor = System.Drawing.Color.White
        Me.lblHelp.Location = New System.Drawing.Point(624, 102)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(396, 444)
        Me.lblHelp.TabIndex = 19
        Me.lblHelp.Text = "Label1"
        '
        'grd1
        '
        Me.grd1.AccessibleDescription = "grd1, Sheet1, Row 0, Column 0, "
        Me.grd1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grd1.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.grd1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.grd1.Location = New System.Drawing.Point(12, 102)
        Me.grd1.Name = "grd1"
        Me.grd1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grd1_Sheet1})
        Me.grd1.Size = New System.Drawing.Size(588, 444)
        Me.grd1.TabIndex = 20
        Me.grd1.VerticalScrollBarWidth = 30
        '
        'grd1_Sheet1
        '
        Me.grd1_Sheet1.Reset()
        Me.grd1_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.grd1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grd1_Sheet1.ColumnCount = 8
        Me.grd1_Sheet1.RowCount = 56
        Me.grd1_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Classic1
        Me.grd1_Sheet1.AlternatingRows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grd1_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Off]
        Me.grd1_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.grd1_Sheet1.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd1_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd1_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd1_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd1_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.grd1_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd1_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Off]
        Me.grd1_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Off]
        Me.grd1_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.grd1_Sheet1.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd1_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grd1_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd1_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd1_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.grd1_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd1_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Off]
        Me.grd1_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Day"
        Me.grd1_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Month"
        Me.grd1_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Time"
        Me.grd1_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "User"
        Me.grd1_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Pattern"
        Me.grd1_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Start Lane"
        Me.grd1_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "End Lane"
        Me.grd1_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "# Of Lanes"
        Me.grd1_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Off]
        Me.grd1_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.grd1_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd1_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd1_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd1_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd1_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grd1_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd1_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Off]
        Me.grd1_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Off]
        Me.grd1_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.Black
        Me.grd1_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd1_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.White
        Me.grd1_Sheet1.Columns.Get(0).Label = "Day"
        Me.grd1_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Black
        Me.grd1_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd1_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.White
        Me.grd1_Sheet1.Columns.Get(1).Label = "Month"
        Me.grd1_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Black
        Me.grd1_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd1_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.White
        Me.grd1_Sheet1.Columns.Get(2).Label = "Time"
        Me.grd1_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.Black
        Me.grd1_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd1_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.White
        Me.grd1_Sheet1.Columns.Get(3).Label = "User"
        Me.grd1_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.Black
        Me.grd1_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd1_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.White
        Me.grd1_Sheet1.Columns.Get(4).Label = "Pattern"
        Me.grd1_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.Black
        Me.grd1_Sheet1.Columns.Get(5).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd1_Sheet1.Columns.Get(5).ForeColor = System.Drawing.Color.White
        Me.grd1_Sheet1.Columns.Get(5).Label = "Start Lane"
        Me.grd1_Sheet1.Columns.Get(5).Width = 73.0!
        Me.grd1_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.Black
        Me.grd1_Sheet1.Columns.Get(6).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd1_Sheet1.Columns.Get(6).ForeColor = System.Drawing.Color.White
        Me.grd1_Sheet1.Columns.Get(6).Label = "End Lane"
        Me.grd1_Sheet1.Columns.Get(6).Width = 73.0!
        Me.grd1_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.Black
        Me.grd1_Sheet1.Columns.Get(7).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd1_Sheet1.Columns.Get(7).ForeColor = System.Drawing.Color.White
        Me.grd1_Sheet1.Columns.Get(7).Label = "# Of Lanes"
        Me.grd1_Sheet1.Columns.Get(7).Width = 76.0!
        Me.grd1_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.grd1_Sheet1.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.grd1_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Black
        Me.grd1_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd1_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd1_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.grd1_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd1_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.grd1_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd1_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd1_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd1_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.grd1_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd1_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Off]
        Me.grd1_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.grd1_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd1_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd1_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.grd1_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd1_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.[Off]
        Me.grd1_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.grd1_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.grd1_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.[Off]
        Me.grd1_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.grd1_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd1_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd1_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd1_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd1_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grd1_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd1_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.[Off]
        Me.grd1_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.[Off]
        Me.grd1_Sheet1.Rows.Default.Height = 30.0!
        Me.grd1_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.grd1_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.grd1_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.grd1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.grd1_Sheet1.SheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd1_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grd1_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd1_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd1_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.grd1_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd1_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.[Off]
        Me.grd1_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine()
        Me.grd1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnRead
        '
        Me.btnRead.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRead.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnRead.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRead.Appearance.Options.UseBackColor = True
        Me.btnRead.Appearance.Options.UseFont = True
        Me.btnRead.Location = New System.Drawing.Point(12, 568)
        Me.btnRead.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(179, 46)
        Me.btnRead.TabIndex = 21
        Me.btnRead.Title = "Read History"
        '
        'btnReport
        '
        Me.btnReport.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnReport.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnReport.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReport.Appearance.Options.UseBackColor = True
        Me.btnReport.Appearance.Options.UseFont = True
        Me.btnReport.Location = New System.Drawing.Point(421, 568)
        Me.btnReport.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(179, 46)
        Me.btnReport.TabIndex = 22
        Me.btnReport.Title = "Report"
        Me.btnReport.Visible = False
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.grd1)
        Me.C1Sizer1.Controls.Add(Me.btnReport)
        Me.C1Sizer1.Controls.Add(Me.lblHelp)
        Me.C1Sizer1.Controls.Add(Me.btnRead)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 23
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pOperatingHistory
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.C1Sizer1)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "pOperatingHistory"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.grd1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd1_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Header As PelviVia.Header
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents grd1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grd1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnRead As PelviVia.Level2Tile
    Friend WithEvents btnReport As PelviVia.Level2Tile
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
End Class
