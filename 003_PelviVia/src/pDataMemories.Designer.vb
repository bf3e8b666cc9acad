<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pDataMemories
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pDataMemories))
        Me.Header = New PelviVia.Header()
        Me.grd = New FarPoint.Win.Spread.FpSpread()
        Me.grd_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.txtStartAddress = New System.Windows.Forms.TextBox()
        Me.lblStartAddress = New System.Windows.Forms.Label()
        Me.lblWriteValue = New System.Windows.Forms.Label()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.txtWriteAddress = New System.Windows.Forms.TextBox()
        Me.lblWriteAddress = New System.Windows.Forms.Label()
        Me.btnRead = New PelviVia.Level2Tile()
        Me.btnWrite = New PelviVia.Level2Tile()
        Me.lblFooter = New System.Windows.Forms.Label()
        Me.btnHR = New PelviVia.Level2Tile()
        Me.PopHR = New Syncfusion.Windows.Forms.PopupControlContainer(Me.components)
        Me.lblAlert = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdOFF = New System.Windows.Forms.RadioButton()
        Me.rdON = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblHRDescription = New System.Windows.Forms.Label()
        Me.btnClosePop = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.HRList = New System.Windows.Forms.ListBox()
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopHR.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.Header.GoToPage = "TOOLS"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HeaderForeColor = System.Drawing.Color.White
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 41)
        Me.Header.TabIndex = 0
        Me.Header.Title = "DATA MEMORIES"
        '
        'grd
        '
        Me.grd.AccessibleDescription = "grd, Sheet1, Row 0, Column 0, "
        Me.grd.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.grd.BackColor = System.Drawing.SystemColors.Control
        Me.grd.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.grd.Location = New System.Drawing.Point(114, 241)
        Me.grd.Name = "grd"
        Me.grd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grd.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.grd_Sheet1})
        Me.grd.Size = New System.Drawing.Size(693, 244)
        Me.grd.TabIndex = 13
        Me.grd.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'grd_Sheet1
        '
        Me.grd_Sheet1.Reset()
        Me.grd_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.grd_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.grd_Sheet1.ColumnCount = 10
        Me.grd_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Simple1
        Me.grd_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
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
        Me.grd_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.White
        Me.grd_Sheet1.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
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
        Me.grd_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.grd_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine()
        Me.grd_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.grd_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.grd_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.RowHeader.Columns.Get(0).Width = 86.0!
        Me.grd_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.RowHeader.DefaultStyle.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grd_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.grd_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.grd_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Black
        Me.grd_Sheet1.SheetCornerStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grd_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.White
        Me.grd_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.grd_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.grd_Sheet1.SheetCornerStyle.Parent = "HeaderDefault"
        Me.grd_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.grd_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.grd_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'txtStartAddress
        '
        Me.txtStartAddress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtStartAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtStartAddress.Location = New System.Drawing.Point(239, 188)
        Me.txtStartAddress.Name = "txtStartAddress"
        Me.txtStartAddress.Size = New System.Drawing.Size(100, 26)
        Me.txtStartAddress.TabIndex = 16
        '
        'lblStartAddress
        '
        Me.lblStartAddress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStartAddress.AutoSize = True
        Me.lblStartAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblStartAddress.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartAddress.ForeColor = System.Drawing.Color.White
        Me.lblStartAddress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStartAddress.Location = New System.Drawing.Point(114, 196)
        Me.lblStartAddress.Name = "lblStartAddress"
        Me.lblStartAddress.Size = New System.Drawing.Size(109, 21)
        Me.lblStartAddress.TabIndex = 15
        Me.lblStartAddress.Text = "Start Address"
        '
        'lblWriteValue
        '
        Me.lblWriteValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblWriteValue.AutoSize = True
        Me.lblWriteValue.BackColor = System.Drawing.Color.Transparent
        Me.lblWriteValue.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWriteValue.ForeColor = System.Drawing.Color.White
        Me.lblWriteValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWriteValue.Location = New System.Drawing.Point(398, 113)
        Me.lblWriteValue.Name = "lblWriteValue"
        Me.lblWriteValue.Size = New System.Drawing.Size(93, 21)
        Me.lblWriteValue.TabIndex = 24
        Me.lblWriteValue.Text = "Write Value"
        '
        'txtValue
        '
        Me.txtValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtValue.Location = New System.Drawing.Point(506, 105)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(100, 26)
        Me.txtValue.TabIndex = 23
        '
        'txtWriteAddress
        '
        Me.txtWriteAddress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtWriteAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtWriteAddress.Location = New System.Drawing.Point(239, 105)
        Me.txtWriteAddress.Name = "txtWriteAddress"
        Me.txtWriteAddress.Size = New System.Drawing.Size(111, 26)
        Me.txtWriteAddress.TabIndex = 22
        '
        'lblWriteAddress
        '
        Me.lblWriteAddress.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblWriteAddress.AutoSize = True
        Me.lblWriteAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblWriteAddress.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWriteAddress.ForeColor = System.Drawing.Color.White
        Me.lblWriteAddress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWriteAddress.Location = New System.Drawing.Point(114, 113)
        Me.lblWriteAddress.Name = "lblWriteAddress"
        Me.lblWriteAddress.Size = New System.Drawing.Size(114, 21)
        Me.lblWriteAddress.TabIndex = 21
        Me.lblWriteAddress.Text = "Write Address"
        '
        'btnRead
        '
        Me.btnRead.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRead.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnRead.Appearance.Options.UseBackColor = True
        Me.btnRead.Location = New System.Drawing.Point(362, 180)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(244, 47)
        Me.btnRead.TabIndex = 25
        Me.btnRead.Title = "Read Data Memories"
        '
        'btnWrite
        '
        Me.btnWrite.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnWrite.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnWrite.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWrite.Appearance.Options.UseBackColor = True
        Me.btnWrite.Appearance.Options.UseFont = True
        Me.btnWrite.Location = New System.Drawing.Point(643, 95)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(244, 47)
        Me.btnWrite.TabIndex = 26
        Me.btnWrite.Title = "Write Data Memory"
        '
        'lblFooter
        '
        Me.lblFooter.BackColor = System.Drawing.Color.Transparent
        Me.lblFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFooter.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFooter.ForeColor = System.Drawing.Color.White
        Me.lblFooter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFooter.Location = New System.Drawing.Point(0, 727)
        Me.lblFooter.Name = "lblFooter"
        Me.lblFooter.Size = New System.Drawing.Size(1024, 41)
        Me.lblFooter.TabIndex = 27
        Me.lblFooter.Text = "PLEASE DO NOT CHANGE UNLESS ASKED TO BY JALMERIA TECH"
        Me.lblFooter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnHR
        '
        Me.btnHR.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnHR.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnHR.Appearance.Options.UseBackColor = True
        Me.btnHR.Location = New System.Drawing.Point(362, 542)
        Me.btnHR.Name = "btnHR"
        Me.btnHR.Size = New System.Drawing.Size(244, 47)
        Me.btnHR.TabIndex = 28
        Me.btnHR.Title = "HR Management"
        Me.btnHR.Visible = False
        '
        'PopHR
        '
        Me.PopHR.BackColor = System.Drawing.Color.Black
        Me.PopHR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PopHR.Controls.Add(Me.lblAlert)
        Me.PopHR.Controls.Add(Me.GroupBox1)
        Me.PopHR.Controls.Add(Me.Label2)
        Me.PopHR.Controls.Add(Me.lblHRDescription)
        Me.PopHR.Controls.Add(Me.btnClosePop)
        Me.PopHR.Controls.Add(Me.Label1)
        Me.PopHR.Controls.Add(Me.HRList)
        Me.PopHR.Location = New System.Drawing.Point(154, 257)
        Me.PopHR.Name = "PopHR"
        Me.PopHR.Size = New System.Drawing.Size(565, 281)
        Me.PopHR.TabIndex = 29
        Me.PopHR.Visible = False
        '
        'lblAlert
        '
        Me.lblAlert.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblAlert.AutoSize = True
        Me.lblAlert.BackColor = System.Drawing.Color.DimGray
        Me.lblAlert.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlert.ForeColor = System.Drawing.Color.White
        Me.lblAlert.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAlert.Location = New System.Drawing.Point(3, 255)
        Me.lblAlert.Name = "lblAlert"
        Me.lblAlert.Size = New System.Drawing.Size(432, 21)
        Me.lblAlert.TabIndex = 25
        Me.lblAlert.Text = "DO NOT TOUCH THIS FEATURE WITHOUT JALMERIA SUPPORT"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdOFF)
        Me.GroupBox1.Controls.Add(Me.rdON)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(132, 142)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 100)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "HR State"
        '
        'rdOFF
        '
        Me.rdOFF.AutoSize = True
        Me.rdOFF.Location = New System.Drawing.Point(7, 62)
        Me.rdOFF.Name = "rdOFF"
        Me.rdOFF.Size = New System.Drawing.Size(56, 25)
        Me.rdOFF.TabIndex = 1
        Me.rdOFF.TabStop = True
        Me.rdOFF.Text = "OFF"
        Me.rdOFF.UseVisualStyleBackColor = True
        '
        'rdON
        '
        Me.rdON.AutoSize = True
        Me.rdON.Location = New System.Drawing.Point(7, 29)
        Me.rdON.Name = "rdON"
        Me.rdON.Size = New System.Drawing.Size(52, 25)
        Me.rdON.TabIndex = 0
        Me.rdON.TabStop = True
        Me.rdON.Text = "ON"
        Me.rdON.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(3, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 21)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Select HR"
        '
        'lblHRDescription
        '
        Me.lblHRDescription.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHRDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblHRDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHRDescription.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHRDescription.ForeColor = System.Drawing.Color.White
        Me.lblHRDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHRDescription.Location = New System.Drawing.Point(129, 49)
        Me.lblHRDescription.Name = "lblHRDescription"
        Me.lblHRDescription.Size = New System.Drawing.Size(202, 88)
        Me.lblHRDescription.TabIndex = 22
        Me.lblHRDescription.Text = "Description"
        '
        'btnClosePop
        '
        Me.btnClosePop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClosePop.AutoSize = True
        Me.btnClosePop.BackColor = System.Drawing.Color.Transparent
        Me.btnClosePop.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClosePop.ForeColor = System.Drawing.Color.White
        Me.btnClosePop.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnClosePop.Location = New System.Drawing.Point(541, -1)
        Me.btnClosePop.Name = "btnClosePop"
        Me.btnClosePop.Size = New System.Drawing.Size(20, 21)
        Me.btnClosePop.TabIndex = 17
        Me.btnClosePop.Text = "X"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(563, 21)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "HR Management"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'HRList
        '
        Me.HRList.BackColor = System.Drawing.Color.Black
        Me.HRList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.HRList.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HRList.ForeColor = System.Drawing.Color.White
        Me.HRList.FormattingEnabled = True
        Me.HRList.ItemHeight = 21
        Me.HRList.Location = New System.Drawing.Point(3, 48)
        Me.HRList.Name = "HRList"
        Me.HRList.Size = New System.Drawing.Size(120, 191)
        Me.HRList.TabIndex = 0
        '
        'C1Sizer1
        '
        Me.C1Sizer1.Controls.Add(Me.lblWriteAddress)
        Me.C1Sizer1.Controls.Add(Me.PopHR)
        Me.C1Sizer1.Controls.Add(Me.grd)
        Me.C1Sizer1.Controls.Add(Me.btnHR)
        Me.C1Sizer1.Controls.Add(Me.lblStartAddress)
        Me.C1Sizer1.Controls.Add(Me.txtStartAddress)
        Me.C1Sizer1.Controls.Add(Me.btnWrite)
        Me.C1Sizer1.Controls.Add(Me.txtWriteAddress)
        Me.C1Sizer1.Controls.Add(Me.btnRead)
        Me.C1Sizer1.Controls.Add(Me.txtValue)
        Me.C1Sizer1.Controls.Add(Me.lblWriteValue)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = resources.GetString("C1Sizer1.GridDefinition")
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 41)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(1024, 686)
        Me.C1Sizer1.TabIndex = 30
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'pDataMemories
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.PelviVia.My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.C1Sizer1)
        Me.Controls.Add(Me.lblFooter)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "pDataMemories"
        Me.Size = New System.Drawing.Size(1024, 768)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopHR.ResumeLayout(False)
        Me.PopHR.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.C1Sizer1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Header As PelviVia.Header
    Friend WithEvents grd As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grd_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtStartAddress As TextBox
    Friend WithEvents lblStartAddress As Label
    Friend WithEvents lblWriteValue As Label
    Friend WithEvents txtValue As TextBox
    Friend WithEvents txtWriteAddress As TextBox
    Friend WithEvents lblWriteAddress As Label
    Friend WithEvents btnRead As PelviVia.Level2Tile
    Friend WithEvents btnWrite As PelviVia.Level2Tile
    Friend WithEvents lblFooter As System.Windows.Forms.Label
    Friend WithEvents btnHR As PelviVia.Level2Tile
    Friend WithEvents PopHR As Syncfusion.Windows.Forms.PopupControlContainer
    Friend WithEvents HRList As ListBox
    Friend WithEvents lblHRDescription As Label
    Friend WithEvents btnClosePop As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rdOFF As RadioButton
    Friend WithEvents rdON As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents lblAlert As Label
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
End Class
