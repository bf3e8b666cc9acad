<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class pPatternGlobalSettings
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim BevelBorder1 As FarPoint.Win.BevelBorder = New FarPoint.Win.BevelBorder(FarPoint.Win.BevelBorderType.Raised)
        Dim CornerRenderer1 As FarPoint.Win.Spread.CellType.CornerRenderer = New FarPoint.Win.Spread.CellType.CornerRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pPatternGlobalSettings))
        Me.Header = New PelviVia.Header()
        Me.grd = New FarPoint.Win.Spread.FpSpread()
        Me.grd_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblHelp1 = New System.Windows.Forms.Label()
        Me.lblPatternNumber = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblMachine = New System.Windows.Forms.Label()
        Me.btnOnOff = New System.Windows.Forms.Button()
        Me.ValueToEdit = New System.Windows.Forms.NumericUpDown()
        Me.btnPlus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus10Pattern = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus1Pattern = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus10Pattern = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus1Pattern = New DevExpress.XtraEditors.LabelControl()
        Me.btnSend30 = New DevExpress.XtraEditors.LabelControl()
        Me.lblPatternName = New System.Windows.Forms.Label()
        Me.lblSetting = New System.Windows.Forms.Label()
        Me.lblCleanMainRatio = New System.Windows.Forms.Label()
        Me.btnSetCleanerRatioMain = New DevExpress.XtraEditors.LabelControl()
        Me.lblCleanerRatioBackEnd = New System.Windows.Forms.Label()
        Me.btnSetCleanerRatioBackEnd = New DevExpress.XtraEditors.LabelControl()
        Me.gbCleanerPercent = New DevExpress.XtraEditors.RadioGroup()
        Me.btnTankConfiguration = New DevExpress.XtraEditors.LabelControl()
        Me.lblTankConfigurationText = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnRead = New DevExpress.XtraEditors.LabelControl()
        Me.btnSend = New DevExpress.XtraEditors.LabelControl()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValueToEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbCleanerPercent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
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
        Me.Header.GoToPage = "OIL PATTERNS"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HeaderForeColor = System.Drawing.Color.White
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 41)
        Me.Header.TabIndex = 0
        Me.Header.Title = "PATTERN GLOBAL SETTINGS"
        '
        'grd
        '
        Me.grd.AccessibleDescription = "grd, Sheet1, Row 16, Column 2, "
        Me.grd.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grd.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grd.Location = New System.Drawing.Point(27, 75)
        Me.grd.Name = "grd"
        Me.grd.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grd_Sheet1})
        Me.grd.Size = New System.Drawing.Size(653, 442)
        Me.grd.TabIndex = 1
        Me.grd.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'grd_Sheet1
        '
        Me.grd_Sheet1.Reset()
        Me.grd_Sheet1.SheetName = "Sheet1"
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.grd_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grd_Sheet1.ColumnCount = 3
        Me.grd_Sheet1.RowCount = 17
        Me.grd_Sheet1.ActiveColumnIndex = 2
        Me.grd_Sheet1.ActiveRowIndex = 16
        Me.grd_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Cells.Get(12, 0).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Cells.Get(13, 1).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Cells.Get(13, 1).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Cells.Get(13, 2).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Cells.Get(13, 2).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Cells.Get(14, 1).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Cells.Get(14, 1).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Cells.Get(14, 2).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Cells.Get(14, 2).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Cells.Get(15, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Cells.Get(15, 1).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Cells.Get(15, 1).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Cells.Get(15, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Cells.Get(15, 2).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Cells.Get(15, 2).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Cells.Get(16, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Cells.Get(16, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "SETTING"
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Gray
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.Border = BevelBorder1
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.Renderer = CornerRenderer1
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Columns.Get(0).Label = "SETTING"
        Me.grd_Sheet1.Columns.Get(0).Width = 424.0!
        Me.grd_Sheet1.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.grd_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.grd_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        Me.grd_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.grd_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.grd_Sheet1.RowHeader.Visible = False
        Me.grd_Sheet1.Rows.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Rows.Get(0).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Rows.Get(0).Height = 25.0!
        Me.grd_Sheet1.Rows.Get(1).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Rows.Get(1).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Rows.Get(1).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Rows.Get(1).Height = 25.0!
        Me.grd_Sheet1.Rows.Get(2).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Rows.Get(2).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Rows.Get(2).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Rows.Get(2).Height = 25.0!
        Me.grd_Sheet1.Rows.Get(3).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Rows.Get(3).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Rows.Get(3).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Rows.Get(3).Height = 25.0!
        Me.grd_Sheet1.Rows.Get(4).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Rows.Get(4).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Rows.Get(4).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Rows.Get(4).Height = 25.0!
        Me.grd_Sheet1.Rows.Get(5).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Rows.Get(5).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Rows.Get(5).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Rows.Get(5).Height = 25.0!
        Me.grd_Sheet1.Rows.Get(6).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Rows.Get(6).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Rows.Get(6).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Rows.Get(6).Height = 25.0!
        Me.grd_Sheet1.Rows.Get(7).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Rows.Get(7).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Rows.Get(7).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Rows.Get(7).Height = 25.0!
        Me.grd_Sheet1.Rows.Get(8).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Rows.Get(8).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Rows.Get(8).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Rows.Get(8).Height = 25.0!
        Me.grd_Sheet1.Rows.Get(9).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Rows.Get(9).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Rows.Get(9).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Rows.Get(9).Height = 25.0!
        Me.grd_Sheet1.Rows.Get(10).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Rows.Get(10).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Rows.Get(10).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Rows.Get(10).Height = 25.0!
        Me.grd_Sheet1.Rows.Get(11).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Rows.Get(11).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Rows.Get(11).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.Rows.Get(11).Height = 25.0!
        Me.grd_Sheet1.Rows.Get(12).BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.grd_Sheet1.Rows.Get(12).Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.grd_Sheet1.Rows.Get(12).ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grd_Sheet1.SelectionForeColor = System.Drawing.Color.Black
        Me.grd_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.grd_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.grd_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.grd_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.grd_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'lblHelp1
        '
        Me.lblHelp1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHelp1.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp1.ForeColor = System.Drawing.Color.White
        Me.lblHelp1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHelp1.Location = New System.Drawing.Point(705, 98)
        Me.lblHelp1.Name = "lblHelp1"
        Me.lblHelp1.Size = New System.Drawing.Size(309, 437)
        Me.lblHelp1.TabIndex = 165
        Me.lblHelp1.Text = "Label1"
        '
        'lblPatternNumber
        '
        Me.lblPatternNumber.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPatternNumber.AutoSize = True
        Me.lblPatternNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblPatternNumber.Font = New System.Drawing.Font("Segoe UI", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblPatternNumber.ForeColor = System.Drawing.Color.White
        Me.lblPatternNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPatternNumber.Location = New System.Drawing.Point(403, 16)
        Me.lblPatternNumber.Name = "lblPatternNumber"
        Me.lblPatternNumber.Size = New System.Drawing.Size(26, 30)
        Me.lblPatternNumber.TabIndex = 182
        Me.lblPatternNumber.Text = "0"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(403, 569)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(142, 21)
        Me.Label6.TabIndex = 180
        Me.Label6.Text = "Increment Pattern"
        '
        'lblMachine
        '
        Me.lblMachine.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMachine.BackColor = System.Drawing.Color.Transparent
        Me.lblMachine.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMachine.ForeColor = System.Drawing.Color.White
        Me.lblMachine.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMachine.Location = New System.Drawing.Point(27, 16)
        Me.lblMachine.Name = "lblMachine"
        Me.lblMachine.Size = New System.Drawing.Size(352, 55)
        Me.lblMachine.TabIndex = 184
        Me.lblMachine.Text = "NO MACINE SELECTED"
        Me.lblMachine.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOnOff
        '
        Me.btnOnOff.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOnOff.BackColor = System.Drawing.Color.Lime
        Me.btnOnOff.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnOnOff.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOnOff.Location = New System.Drawing.Point(891, 16)
        Me.btnOnOff.Name = "btnOnOff"
        Me.btnOnOff.Size = New System.Drawing.Size(123, 55)
        Me.btnOnOff.TabIndex = 185
        Me.btnOnOff.Text = "ON"
        Me.btnOnOff.UseVisualStyleBackColor = False
        Me.btnOnOff.Visible = False
        '
        'ValueToEdit
        '
        Me.ValueToEdit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ValueToEdit.BackColor = System.Drawing.Color.Black
        Me.ValueToEdit.Enabled = False
        Me.ValueToEdit.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ValueToEdit.ForeColor = System.Drawing.Color.White
        Me.ValueToEdit.Location = New System.Drawing.Point(909, 16)
        Me.ValueToEdit.Name = "ValueToEdit"
        Me.ValueToEdit.Size = New System.Drawing.Size(89, 43)
        Me.ValueToEdit.TabIndex = 194
        Me.ValueToEdit.Visible = False
        '
        'btnPlus10
        '
        Me.btnPlus10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus10.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPlus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus10.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus10.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus10.Appearance.Options.UseBackColor = True
        Me.btnPlus10.Appearance.Options.UseFont = True
        Me.btnPlus10.Appearance.Options.UseForeColor = True
        Me.btnPlus10.Appearance.Options.UseImageAlign = True
        Me.btnPlus10.Appearance.Options.UseTextOptions = True
        Me.btnPlus10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnPlus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus10.Location = New System.Drawing.Point(26, -44)
        Me.btnPlus10.Name = "btnPlus10"
        Me.btnPlus10.Size = New System.Drawing.Size(69, 45)
        Me.btnPlus10.TabIndex = 198
        Me.btnPlus10.Text = "+10"
        '
        'btnPlus1
        '
        Me.btnPlus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPlus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus1.Appearance.Options.UseBackColor = True
        Me.btnPlus1.Appearance.Options.UseFont = True
        Me.btnPlus1.Appearance.Options.UseForeColor = True
        Me.btnPlus1.Appearance.Options.UseImageAlign = True
        Me.btnPlus1.Appearance.Options.UseTextOptions = True
        Me.btnPlus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnPlus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus1.Location = New System.Drawing.Point(36, -39)
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.Size = New System.Drawing.Size(69, 45)
        Me.btnPlus1.TabIndex = 197
        Me.btnPlus1.Text = "+1"
        '
        'btnMinus10
        '
        Me.btnMinus10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus10.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnMinus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus10.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus10.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus10.Appearance.Options.UseBackColor = True
        Me.btnMinus10.Appearance.Options.UseFont = True
        Me.btnMinus10.Appearance.Options.UseForeColor = True
        Me.btnMinus10.Appearance.Options.UseImageAlign = True
        Me.btnMinus10.Appearance.Options.UseTextOptions = True
        Me.btnMinus10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnMinus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus10.Location = New System.Drawing.Point(26, -44)
        Me.btnMinus10.Name = "btnMinus10"
        Me.btnMinus10.Size = New System.Drawing.Size(69, 45)
        Me.btnMinus10.TabIndex = 196
        Me.btnMinus10.Text = "-10"
        '
        'btnMinus1
        '
        Me.btnMinus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnMinus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus1.Appearance.Options.UseBackColor = True
        Me.btnMinus1.Appearance.Options.UseFont = True
        Me.btnMinus1.Appearance.Options.UseForeColor = True
        Me.btnMinus1.Appearance.Options.UseImageAlign = True
        Me.btnMinus1.Appearance.Options.UseTextOptions = True
        Me.btnMinus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnMinus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus1.Location = New System.Drawing.Point(-12, -44)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(69, 45)
        Me.btnMinus1.TabIndex = 195
        Me.btnMinus1.Text = "-1"
        '
        'btnPlus10Pattern
        '
        Me.btnPlus10Pattern.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus10Pattern.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPlus10Pattern.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus10Pattern.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus10Pattern.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus10Pattern.Appearance.Options.UseBackColor = True
        Me.btnPlus10Pattern.Appearance.Options.UseFont = True
        Me.btnPlus10Pattern.Appearance.Options.UseForeColor = True
        Me.btnPlus10Pattern.Appearance.Options.UseImageAlign = True
        Me.btnPlus10Pattern.Appearance.Options.UseTextOptions = True
        Me.btnPlus10Pattern.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus10Pattern.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus10Pattern.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnPlus10Pattern.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus10Pattern.Location = New System.Drawing.Point(548, 591)
        Me.btnPlus10Pattern.Name = "btnPlus10Pattern"
        Me.btnPlus10Pattern.Size = New System.Drawing.Size(69, 45)
        Me.btnPlus10Pattern.TabIndex = 202
        Me.btnPlus10Pattern.Text = "+10"
        '
        'btnPlus1Pattern
        '
        Me.btnPlus1Pattern.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus1Pattern.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnPlus1Pattern.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus1Pattern.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus1Pattern.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus1Pattern.Appearance.Options.UseBackColor = True
        Me.btnPlus1Pattern.Appearance.Options.UseFont = True
        Me.btnPlus1Pattern.Appearance.Options.UseForeColor = True
        Me.btnPlus1Pattern.Appearance.Options.UseImageAlign = True
        Me.btnPlus1Pattern.Appearance.Options.UseTextOptions = True
        Me.btnPlus1Pattern.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus1Pattern.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus1Pattern.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnPlus1Pattern.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus1Pattern.Location = New System.Drawing.Point(476, 591)
        Me.btnPlus1Pattern.Name = "btnPlus1Pattern"
        Me.btnPlus1Pattern.Size = New System.Drawing.Size(68, 45)
        Me.btnPlus1Pattern.TabIndex = 201
        Me.btnPlus1Pattern.Text = "+1"
        '
        'btnMinus10Pattern
        '
        Me.btnMinus10Pattern.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus10Pattern.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnMinus10Pattern.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus10Pattern.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus10Pattern.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus10Pattern.Appearance.Options.UseBackColor = True
        Me.btnMinus10Pattern.Appearance.Options.UseFont = True
        Me.btnMinus10Pattern.Appearance.Options.UseForeColor = True
        Me.btnMinus10Pattern.Appearance.Options.UseImageAlign = True
        Me.btnMinus10Pattern.Appearance.Options.UseTextOptions = True
        Me.btnMinus10Pattern.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus10Pattern.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus10Pattern.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnMinus10Pattern.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus10Pattern.Location = New System.Drawing.Point(383, 591)
        Me.btnMinus10Pattern.Name = "btnMinus10Pattern"
        Me.btnMinus10Pattern.Size = New System.Drawing.Size(68, 45)
        Me.btnMinus10Pattern.TabIndex = 200
        Me.btnMinus10Pattern.Text = "-10"
        '
        'btnMinus1Pattern
        '
        Me.btnMinus1Pattern.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus1Pattern.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnMinus1Pattern.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus1Pattern.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus1Pattern.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus1Pattern.Appearance.Options.UseBackColor = True
        Me.btnMinus1Pattern.Appearance.Options.UseFont = True
        Me.btnMinus1Pattern.Appearance.Options.UseForeColor = True
        Me.btnMinus1Pattern.Appearance.Options.UseImageAlign = True
        Me.btnMinus1Pattern.Appearance.Options.UseTextOptions = True
        Me.btnMinus1Pattern.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus1Pattern.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus1Pattern.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnMinus1Pattern.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus1Pattern.Location = New System.Drawing.Point(314, 591)
        Me.btnMinus1Pattern.Name = "btnMinus1Pattern"
        Me.btnMinus1Pattern.Size = New System.Drawing.Size(65, 45)
        Me.btnMinus1Pattern.TabIndex = 199
        Me.btnMinus1Pattern.Text = "-1"
        '
        'btnSend30
        '
        Me.btnSend30.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSend30.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSend30.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSend30.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSend30.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSend30.Appearance.Options.UseBackColor = True
        Me.btnSend30.Appearance.Options.UseFont = True
        Me.btnSend30.Appearance.Options.UseForeColor = True
        Me.btnSend30.Appearance.Options.UseImageAlign = True
        Me.btnSend30.Appearance.Options.UseTextOptions = True
        Me.btnSend30.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSend30.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSend30.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnSend30.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnSend30.Location = New System.Drawing.Point(621, 650)
        Me.btnSend30.Name = "btnSend30"
        Me.btnSend30.Size = New System.Drawing.Size(216, 45)
        Me.btnSend30.TabIndex = 203
        Me.btnSend30.Text = "Send To All 30"
        '
        'lblPatternName
        '
        Me.lblPatternName.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPatternName.BackColor = System.Drawing.Color.Transparent
        Me.lblPatternName.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatternName.ForeColor = System.Drawing.Color.White
        Me.lblPatternName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPatternName.Location = New System.Drawing.Point(445, 16)
        Me.lblPatternName.Name = "lblPatternName"
        Me.lblPatternName.Size = New System.Drawing.Size(417, 47)
        Me.lblPatternName.TabIndex = 204
        Me.lblPatternName.Text = "Pattern Name"
        '
        'lblSetting
        '
        Me.lblSetting.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSetting.BackColor = System.Drawing.Color.Transparent
        Me.lblSetting.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetting.ForeColor = System.Drawing.Color.White
        Me.lblSetting.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSetting.Location = New System.Drawing.Point(27, 521)
        Me.lblSetting.Name = "lblSetting"
        Me.lblSetting.Size = New System.Drawing.Size(424, 44)
        Me.lblSetting.TabIndex = 179
        Me.lblSetting.Text = "Setting"
        Me.lblSetting.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSetting.Visible = False
        '
        'lblCleanMainRatio
        '
        Me.lblCleanMainRatio.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCleanMainRatio.BackColor = System.Drawing.Color.Transparent
        Me.lblCleanMainRatio.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCleanMainRatio.ForeColor = System.Drawing.Color.White
        Me.lblCleanMainRatio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCleanMainRatio.Location = New System.Drawing.Point(866, 16)
        Me.lblCleanMainRatio.Name = "lblCleanMainRatio"
        Me.lblCleanMainRatio.Size = New System.Drawing.Size(148, 55)
        Me.lblCleanMainRatio.TabIndex = 205
        Me.lblCleanMainRatio.Text = "Cleaner Ratio Main 4:1"
        Me.lblCleanMainRatio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCleanMainRatio.Visible = False
        '
        'btnSetCleanerRatioMain
        '
        Me.btnSetCleanerRatioMain.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSetCleanerRatioMain.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSetCleanerRatioMain.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetCleanerRatioMain.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSetCleanerRatioMain.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSetCleanerRatioMain.Appearance.Options.UseBackColor = True
        Me.btnSetCleanerRatioMain.Appearance.Options.UseFont = True
        Me.btnSetCleanerRatioMain.Appearance.Options.UseForeColor = True
        Me.btnSetCleanerRatioMain.Appearance.Options.UseImageAlign = True
        Me.btnSetCleanerRatioMain.Appearance.Options.UseTextOptions = True
        Me.btnSetCleanerRatioMain.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSetCleanerRatioMain.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnSetCleanerRatioMain.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSetCleanerRatioMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnSetCleanerRatioMain.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnSetCleanerRatioMain.Location = New System.Drawing.Point(84, 31)
        Me.btnSetCleanerRatioMain.Name = "btnSetCleanerRatioMain"
        Me.btnSetCleanerRatioMain.Size = New System.Drawing.Size(34, 74)
        Me.btnSetCleanerRatioMain.TabIndex = 206
        Me.btnSetCleanerRatioMain.Text = "Set Main Cleaner Ratio"
        Me.btnSetCleanerRatioMain.Visible = False
        '
        'lblCleanerRatioBackEnd
        '
        Me.lblCleanerRatioBackEnd.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblCleanerRatioBackEnd.BackColor = System.Drawing.Color.Transparent
        Me.lblCleanerRatioBackEnd.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCleanerRatioBackEnd.ForeColor = System.Drawing.Color.White
        Me.lblCleanerRatioBackEnd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCleanerRatioBackEnd.Location = New System.Drawing.Point(866, 16)
        Me.lblCleanerRatioBackEnd.Name = "lblCleanerRatioBackEnd"
        Me.lblCleanerRatioBackEnd.Size = New System.Drawing.Size(148, 55)
        Me.lblCleanerRatioBackEnd.TabIndex = 207
        Me.lblCleanerRatioBackEnd.Text = "Cleaner Ratio Back End 4:1"
        Me.lblCleanerRatioBackEnd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCleanerRatioBackEnd.Visible = False
        '
        'btnSetCleanerRatioBackEnd
        '
        Me.btnSetCleanerRatioBackEnd.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSetCleanerRatioBackEnd.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSetCleanerRatioBackEnd.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetCleanerRatioBackEnd.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSetCleanerRatioBackEnd.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSetCleanerRatioBackEnd.Appearance.Options.UseBackColor = True
        Me.btnSetCleanerRatioBackEnd.Appearance.Options.UseFont = True
        Me.btnSetCleanerRatioBackEnd.Appearance.Options.UseForeColor = True
        Me.btnSetCleanerRatioBackEnd.Appearance.Options.UseImageAlign = True
        Me.btnSetCleanerRatioBackEnd.Appearance.Options.UseTextOptions = True
        Me.btnSetCleanerRatioBackEnd.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSetCleanerRatioBackEnd.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnSetCleanerRatioBackEnd.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSetCleanerRatioBackEnd.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnSetCleanerRatioBackEnd.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnSetCleanerRatioBackEnd.Location = New System.Drawing.Point(-8, 23)
        Me.btnSetCleanerRatioBackEnd.Name = "btnSetCleanerRatioBackEnd"
        Me.btnSetCleanerRatioBackEnd.Size = New System.Drawing.Size(65, 28)
        Me.btnSetCleanerRatioBackEnd.TabIndex = 208
        Me.btnSetCleanerRatioBackEnd.Text = "Set Back End Cleaner Ratio"
        Me.btnSetCleanerRatioBackEnd.Visible = False
        '
        'gbCleanerPercent
        '
        Me.gbCleanerPercent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.gbCleanerPercent.EditValue = 1
        Me.gbCleanerPercent.Location = New System.Drawing.Point(-76, 0)
        Me.gbCleanerPercent.Name = "gbCleanerPercent"
        Me.gbCleanerPercent.Properties.Appearance.BackColor = System.Drawing.Color.Gray
        Me.gbCleanerPercent.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCleanerPercent.Properties.Appearance.Options.UseBackColor = True
        Me.gbCleanerPercent.Properties.Appearance.Options.UseFont = True
        Me.gbCleanerPercent.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Normal Cleaning"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "5%"), New DevExpress.XtraEditors.Controls.RadioGroupItem(4, "15%"), New DevExpress.XtraEditors.Controls.RadioGroupItem(8, "25%"), New DevExpress.XtraEditors.Controls.RadioGroupItem(10, "35%"), New DevExpress.XtraEditors.Controls.RadioGroupItem(20, "45%"), New DevExpress.XtraEditors.Controls.RadioGroupItem(40, "55%")})
        Me.gbCleanerPercent.Size = New System.Drawing.Size(38, 59)
        Me.gbCleanerPercent.TabIndex = 209
        Me.gbCleanerPercent.Visible = False
        '
        'btnTankConfiguration
        '
        Me.btnTankConfiguration.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnTankConfiguration.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnTankConfiguration.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTankConfiguration.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnTankConfiguration.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTankConfiguration.Appearance.Options.UseBackColor = True
        Me.btnTankConfiguration.Appearance.Options.UseFont = True
        Me.btnTankConfiguration.Appearance.Options.UseForeColor = True
        Me.btnTankConfiguration.Appearance.Options.UseImageAlign = True
        Me.btnTankConfiguration.Appearance.Options.UseTextOptions = True
        Me.btnTankConfiguration.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnTankConfiguration.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnTankConfiguration.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnTankConfiguration.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnTankConfiguration.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnTankConfiguration.Location = New System.Drawing.Point(14, 12)
        Me.btnTankConfiguration.Name = "btnTankConfiguration"
        Me.btnTankConfiguration.Size = New System.Drawing.Size(43, 51)
        Me.btnTankConfiguration.TabIndex = 210
        Me.btnTankConfiguration.Text = "Tank Configuration"
        Me.btnTankConfiguration.Visible = False
        '
        'lblTankConfigurationText
        '
        Me.lblTankConfigurationText.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTankConfigurationText.BackColor = System.Drawing.Color.Transparent
        Me.lblTankConfigurationText.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTankConfigurationText.ForeColor = System.Drawing.Color.White
        Me.lblTankConfigurationText.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTankConfigurationText.Location = New System.Drawing.Point(853, 16)
        Me.lblTankConfigurationText.Name = "lblTankConfigurationText"
        Me.lblTankConfigurationText.Size = New System.Drawing.Size(145, 55)
        Me.lblTankConfigurationText.TabIndex = 211
        Me.lblTankConfigurationText.Text = "Forward A Reverse B"
        Me.lblTankConfigurationText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTankConfigurationText.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.gbCleanerPercent)
        Me.Panel1.Controls.Add(Me.btnMinus1)
        Me.Panel1.Controls.Add(Me.btnMinus10)
        Me.Panel1.Controls.Add(Me.btnSetCleanerRatioBackEnd)
        Me.Panel1.Controls.Add(Me.btnSetCleanerRatioMain)
        Me.Panel1.Controls.Add(Me.btnTankConfiguration)
        Me.Panel1.Controls.Add(Me.btnPlus1)
        Me.Panel1.Controls.Add(Me.btnPlus10)
        Me.Panel1.Location = New System.Drawing.Point(356, 555)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(43, 62)
        Me.Panel1.TabIndex = 213
        Me.Panel1.Visible = False
        '
        'btnRead
        '
        Me.btnRead.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRead.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRead.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRead.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnRead.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRead.Appearance.Options.UseBackColor = True
        Me.btnRead.Appearance.Options.UseFont = True
        Me.btnRead.Appearance.Options.UseForeColor = True
        Me.btnRead.Appearance.Options.UseImageAlign = True
        Me.btnRead.Appearance.Options.UseTextOptions = True
        Me.btnRead.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRead.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnRead.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnRead.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnRead.Location = New System.Drawing.Point(147, 650)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(215, 45)
        Me.btnRead.TabIndex = 214
        Me.btnRead.Text = "Read Settings"
        '
        'btnSend
        '
        Me.btnSend.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSend.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSend.Appearance.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSend.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnSend.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSend.Appearance.Options.UseBackColor = True
        Me.btnSend.Appearance.Options.UseFont = True
        Me.btnSend.Appearance.Options.UseForeColor = True
        Me.btnSend.Appearance.Options.UseImageAlign = True
        Me.btnSend.Appearance.Options.UseTextOptions = True
        Me.btnSend.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnSend.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnSend.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnSend.Enabled = False
        Me.btnSend.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnSend.Location = New System.Drawing.Point(383, 650)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(215, 45)
        Me.btnSend.TabIndex = 215
        Me.btnSend.Text = "Send Settings"
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.grd)
        Me.C1Sizer1.Controls.Add(Me.btnSend)
        Me.C1Sizer1.Controls.Add(Me.lblHelp1)
        Me.C1Sizer1.Controls.Add(Me.btnRead)
        Me.C1Sizer1.Controls.Add(Me.lblSetting)
        Me.C1Sizer1.Controls.Add(Me.Panel1)
        Me.C1Sizer1.Controls.Add(Me.Label6)
        Me.C1Sizer1.Controls.Add(Me.lblTankConfigurationText)
        Me.C1Sizer1.Controls.Add(Me.lblPatternNumber)
        Me.C1Sizer1.Controls.Add(Me.lblCleanerRatioBackEnd)
        Me.C1Sizer1.Controls.Add(Me.lblMachine)
        Me.C1Sizer1.Controls.Add(Me.lblCleanMainRatio)
        Me.C1Sizer1.Controls.Add(Me.ValueToEdit)
        Me.C1Sizer1.Controls.Add(Me.lblPatternName)
        Me.C1Sizer1.Controls.Add(Me.btnOnOff)
        Me.C1Sizer1.Controls.Add(Me.btnSend30)
        Me.C1Sizer1.Controls.Add(Me.btnMinus1Pattern)
        Me.C1Sizer1.Controls.Add(Me.btnPlus10Pattern)
        Me.C1Sizer1.Controls.Add(Me.btnMinus10Pattern)
        Me.C1Sizer1.Controls.Add(Me.btnPlus1Pattern)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 727)
        Me.C1Sizer1.TabIndex = 216
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pPatternGlobalSettings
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
        Me.Name = "pPatternGlobalSettings"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValueToEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbCleanerPercent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.C1Sizer1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header As PelviVia.Header
    Friend WithEvents grd As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grd_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblHelp1 As Label
    Friend WithEvents lblPatternNumber As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblMachine As Label
    Friend WithEvents btnOnOff As Button
    Friend WithEvents ValueToEdit As NumericUpDown
    Friend WithEvents btnPlus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus10Pattern As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus1Pattern As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus10Pattern As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus1Pattern As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSend30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblPatternName As Label
    Friend WithEvents lblSetting As Label
    Friend WithEvents lblCleanMainRatio As Label
    Friend WithEvents btnSetCleanerRatioMain As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCleanerRatioBackEnd As Label
    Friend WithEvents btnSetCleanerRatioBackEnd As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gbCleanerPercent As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents btnTankConfiguration As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTankConfigurationText As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnRead As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSend As DevExpress.XtraEditors.LabelControl
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
End Class
