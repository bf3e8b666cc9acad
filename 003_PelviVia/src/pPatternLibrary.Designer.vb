Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pPatternLibrary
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
        Me.Header = New Header()
        Me.lblRatioValue = New System.Windows.Forms.Label()
        Me.lblRatio = New System.Windows.Forms.Label()
        Me.lblTotalOilValue = New System.Windows.Forms.Label()
        Me.lblReverseOilValue = New System.Windows.Forms.Label()
        Me.lblReverseDistanceValue = New System.Windows.Forms.Label()
        Me.lblOilPerBoardValue = New System.Windows.Forms.Label()
        Me.lblForwardOilValue = New System.Windows.Forms.Label()
        Me.lblForwardDistanceValue = New System.Windows.Forms.Label()
        Me.lblTotalOil = New System.Windows.Forms.Label()
        Me.lblReverseOil = New System.Windows.Forms.Label()
        Me.lblReverseDistance = New System.Windows.Forms.Label()
        Me.lblOilPerBoard = New System.Windows.Forms.Label()
        Me.lblForwardOil = New System.Windows.Forms.Label()
        Me.lblForwardDistance = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.PBar = New System.Windows.Forms.ProgressBar()
        Me.lblNotes = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PatList = New System.Windows.Forms.ListBox()
        Me.CatList = New System.Windows.Forms.ListBox()
        Me.btnDownloadTxtFile = New PelviVia.Level2Tile()
        Me.btnDownloadPDF = New PelviVia.Level2Tile()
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
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 41)
        Me.Header.TabIndex = 0
        Me.Header.Title = "PATTERN LIBRARY"
        '
        'lblRatioValue
        '
        Me.lblRatioValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRatioValue.BackColor = System.Drawing.Color.Transparent
        Me.lblRatioValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRatioValue.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRatioValue.ForeColor = System.Drawing.Color.White
        Me.lblRatioValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRatioValue.Location = New System.Drawing.Point(182, 632)
        Me.lblRatioValue.Name = "lblRatioValue"
        Me.lblRatioValue.Size = New System.Drawing.Size(140, 23)
        Me.lblRatioValue.TabIndex = 43
        Me.lblRatioValue.Text = "Total Oil"
        '
        'lblRatio
        '
        Me.lblRatio.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRatio.BackColor = System.Drawing.Color.Transparent
        Me.lblRatio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRatio.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRatio.ForeColor = System.Drawing.Color.White
        Me.lblRatio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRatio.Location = New System.Drawing.Point(43, 632)
        Me.lblRatio.Name = "lblRatio"
        Me.lblRatio.Size = New System.Drawing.Size(140, 23)
        Me.lblRatio.TabIndex = 42
        Me.lblRatio.Text = "Ratio"
        '
        'lblTotalOilValue
        '
        Me.lblTotalOilValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTotalOilValue.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalOilValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalOilValue.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalOilValue.ForeColor = System.Drawing.Color.White
        Me.lblTotalOilValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTotalOilValue.Location = New System.Drawing.Point(182, 606)
        Me.lblTotalOilValue.Name = "lblTotalOilValue"
        Me.lblTotalOilValue.Size = New System.Drawing.Size(140, 23)
        Me.lblTotalOilValue.TabIndex = 41
        Me.lblTotalOilValue.Text = "Total Oil"
        '
        'lblReverseOilValue
        '
        Me.lblReverseOilValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblReverseOilValue.BackColor = System.Drawing.Color.Transparent
        Me.lblReverseOilValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblReverseOilValue.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReverseOilValue.ForeColor = System.Drawing.Color.White
        Me.lblReverseOilValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReverseOilValue.Location = New System.Drawing.Point(182, 580)
        Me.lblReverseOilValue.Name = "lblReverseOilValue"
        Me.lblReverseOilValue.Size = New System.Drawing.Size(140, 23)
        Me.lblReverseOilValue.TabIndex = 40
        Me.lblReverseOilValue.Text = "Reverse Oil"
        '
        'lblReverseDistanceValue
        '
        Me.lblReverseDistanceValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblReverseDistanceValue.BackColor = System.Drawing.Color.Transparent
        Me.lblReverseDistanceValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblReverseDistanceValue.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReverseDistanceValue.ForeColor = System.Drawing.Color.White
        Me.lblReverseDistanceValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReverseDistanceValue.Location = New System.Drawing.Point(182, 502)
        Me.lblReverseDistanceValue.Name = "lblReverseDistanceValue"
        Me.lblReverseDistanceValue.Size = New System.Drawing.Size(140, 23)
        Me.lblReverseDistanceValue.TabIndex = 39
        Me.lblReverseDistanceValue.Text = "Reverse Distance"
        '
        'lblOilPerBoardValue
        '
        Me.lblOilPerBoardValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblOilPerBoardValue.BackColor = System.Drawing.Color.Transparent
        Me.lblOilPerBoardValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOilPerBoardValue.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOilPerBoardValue.ForeColor = System.Drawing.Color.White
        Me.lblOilPerBoardValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOilPerBoardValue.Location = New System.Drawing.Point(182, 528)
        Me.lblOilPerBoardValue.Name = "lblOilPerBoardValue"
        Me.lblOilPerBoardValue.Size = New System.Drawing.Size(140, 23)
        Me.lblOilPerBoardValue.TabIndex = 38
        Me.lblOilPerBoardValue.Text = "Oil Per Board"
        '
        'lblForwardOilValue
        '
        Me.lblForwardOilValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblForwardOilValue.BackColor = System.Drawing.Color.Transparent
        Me.lblForwardOilValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblForwardOilValue.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForwardOilValue.ForeColor = System.Drawing.Color.White
        Me.lblForwardOilValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblForwardOilValue.Location = New System.Drawing.Point(182, 554)
        Me.lblForwardOilValue.Name = "lblForwardOilValue"
        Me.lblForwardOilValue.Size = New System.Drawing.Size(140, 23)
        Me.lblForwardOilValue.TabIndex = 37
        Me.lblForwardOilValue.Text = "Forward Oil"
        '
        'lblForwardDistanceValue
        '
        Me.lblForwardDistanceValue.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblForwardDistanceValue.BackColor = System.Drawing.Color.Transparent
        Me.lblForwardDistanceValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblForwardDistanceValue.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForwardDistanceValue.ForeColor = System.Drawing.Color.White
        Me.lblForwardDistanceValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblForwardDistanceValue.Location = New System.Drawing.Point(182, 476)
        Me.lblForwardDistanceValue.Name = "lblForwardDistanceValue"
        Me.lblForwardDistanceValue.Size = New System.Drawing.Size(140, 23)
        Me.lblForwardDistanceValue.TabIndex = 36
        Me.lblForwardDistanceValue.Text = "Forward Distance"
        '
        'lblTotalOil
        '
        Me.lblTotalOil.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblTotalOil.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalOil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTotalOil.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalOil.ForeColor = System.Drawing.Color.White
        Me.lblTotalOil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTotalOil.Location = New System.Drawing.Point(43, 606)
        Me.lblTotalOil.Name = "lblTotalOil"
        Me.lblTotalOil.Size = New System.Drawing.Size(140, 23)
        Me.lblTotalOil.TabIndex = 35
        Me.lblTotalOil.Text = "Total Oil"
        '
        'lblReverseOil
        '
        Me.lblReverseOil.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblReverseOil.BackColor = System.Drawing.Color.Transparent
        Me.lblReverseOil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblReverseOil.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReverseOil.ForeColor = System.Drawing.Color.White
        Me.lblReverseOil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReverseOil.Location = New System.Drawing.Point(43, 580)
        Me.lblReverseOil.Name = "lblReverseOil"
        Me.lblReverseOil.Size = New System.Drawing.Size(140, 23)
        Me.lblReverseOil.TabIndex = 34
        Me.lblReverseOil.Text = "Reverse Oil"
        '
        'lblReverseDistance
        '
        Me.lblReverseDistance.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblReverseDistance.BackColor = System.Drawing.Color.Transparent
        Me.lblReverseDistance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblReverseDistance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReverseDistance.ForeColor = System.Drawing.Color.White
        Me.lblReverseDistance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReverseDistance.Location = New System.Drawing.Point(43, 502)
        Me.lblReverseDistance.Name = "lblReverseDistance"
        Me.lblReverseDistance.Size = New System.Drawing.Size(140, 23)
        Me.lblReverseDistance.TabIndex = 33
        Me.lblReverseDistance.Text = "Reverse Distance"
        '
        'lblOilPerBoard
        '
        Me.lblOilPerBoard.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblOilPerBoard.BackColor = System.Drawing.Color.Transparent
        Me.lblOilPerBoard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOilPerBoard.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOilPerBoard.ForeColor = System.Drawing.Color.White
        Me.lblOilPerBoard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOilPerBoard.Location = New System.Drawing.Point(43, 528)
        Me.lblOilPerBoard.Name = "lblOilPerBoard"
        Me.lblOilPerBoard.Size = New System.Drawing.Size(140, 23)
        Me.lblOilPerBoard.TabIndex = 32
        Me.lblOilPerBoard.Text = "Oil Per Board"
        '
        'lblForwardOil
        '
        Me.lblForwardOil.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblForwardOil.BackColor = System.Drawing.Color.Transparent
        Me.lblForwardOil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblForwardOil.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForwardOil.ForeColor = System.Drawing.Color.White
        Me.lblForwardOil.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblForwardOil.Location = New System.Drawing.Point(43, 554)
        Me.lblForwardOil.Name = "lblForwardOil"
        Me.lblForwardOil.Size = New System.Drawing.Size(140, 23)
        Me.lblForwardOil.TabIndex = 31
        Me.lblForwardOil.Text = "Forward Oil"
        '
        'lblForwardDistance
        '
        Me.lblForwardDistance.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblForwardDistance.BackColor = System.Drawing.Color.Transparent
        Me.lblForwardDistance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblForwardDistance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForwardDistance.ForeColor = System.Drawing.Color.White
        Me.lblForwardDistance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblForwardDistance.Location = New System.Drawing.Point(43, 476)
        Me.lblForwardDistance.Name = "lblForwardDistance"
        Me.lblForwardDistance.Size = New System.Drawing.Size(140, 23)
        Me.lblForwardDistance.TabIndex = 30
        Me.lblForwardDistance.Text = "Forward Distance"
        '
        'lblName
        '
        Me.lblName.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.White
        Me.lblName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblName.Location = New System.Drawing.Point(42, 449)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(360, 23)
        Me.lblName.TabIndex = 29
        Me.lblName.Text = "lblName"
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblInfo.ForeColor = System.Drawing.Color.White
        Me.lblInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfo.Location = New System.Drawing.Point(417, 449)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(539, 79)
        Me.lblInfo.TabIndex = 47
        Me.lblInfo.Text = "Label3"
        '
        'PBar
        '
        Me.PBar.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PBar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PBar.Location = New System.Drawing.Point(473, 632)
        Me.PBar.Name = "PBar"
        Me.PBar.Size = New System.Drawing.Size(399, 23)
        Me.PBar.TabIndex = 46
        Me.PBar.Visible = False
        '
        'lblNotes
        '
        Me.lblNotes.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNotes.BackColor = System.Drawing.Color.Transparent
        Me.lblNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNotes.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblNotes.ForeColor = System.Drawing.Color.White
        Me.lblNotes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNotes.Location = New System.Drawing.Point(761, 106)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(246, 319)
        Me.lblNotes.TabIndex = 52
        Me.lblNotes.Text = "lblNotes"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(374, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(158, 21)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "Patterns in Category"
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(26, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(167, 21)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Pattern Category  List"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PatList
        '
        Me.PatList.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PatList.BackColor = System.Drawing.Color.Black
        Me.PatList.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.PatList.ForeColor = System.Drawing.Color.White
        Me.PatList.FormattingEnabled = True
        Me.PatList.ItemHeight = 21
        Me.PatList.Location = New System.Drawing.Point(373, 106)
        Me.PatList.Name = "PatList"
        Me.PatList.Size = New System.Drawing.Size(382, 319)
        Me.PatList.TabIndex = 49
        '
        'CatList
        '
        Me.CatList.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CatList.BackColor = System.Drawing.Color.Black
        Me.CatList.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.CatList.ForeColor = System.Drawing.Color.White
        Me.CatList.FormattingEnabled = True
        Me.CatList.ItemHeight = 21
        Me.CatList.Location = New System.Drawing.Point(23, 106)
        Me.CatList.Name = "CatList"
        Me.CatList.Size = New System.Drawing.Size(345, 319)
        Me.CatList.TabIndex = 48
        '
        'btnDownloadTxtFile
        '
        Me.btnDownloadTxtFile.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDownloadTxtFile.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnDownloadTxtFile.Appearance.Options.UseBackColor = True
        Me.btnDownloadTxtFile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDownloadTxtFile.Enabled = False
        Me.btnDownloadTxtFile.Location = New System.Drawing.Point(417, 558)
        Me.btnDownloadTxtFile.Name = "btnDownloadTxtFile"
        Me.btnDownloadTxtFile.Size = New System.Drawing.Size(204, 48)
        Me.btnDownloadTxtFile.TabIndex = 53
        Me.btnDownloadTxtFile.Title = "Download Pattern"
        '
        'btnDownloadPDF
        '
        Me.btnDownloadPDF.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDownloadPDF.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnDownloadPDF.Appearance.Options.UseBackColor = True
        Me.btnDownloadPDF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDownloadPDF.Enabled = False
        Me.btnDownloadPDF.Location = New System.Drawing.Point(752, 558)
        Me.btnDownloadPDF.Name = "btnDownloadPDF"
        Me.btnDownloadPDF.Size = New System.Drawing.Size(204, 48)
        Me.btnDownloadPDF.TabIndex = 54
        Me.btnDownloadPDF.Title = "Download PDF"
        '
        'pPatternLibrary
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.btnDownloadPDF)
        Me.Controls.Add(Me.btnDownloadTxtFile)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PatList)
        Me.Controls.Add(Me.CatList)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.PBar)
        Me.Controls.Add(Me.lblRatioValue)
        Me.Controls.Add(Me.lblRatio)
        Me.Controls.Add(Me.lblTotalOilValue)
        Me.Controls.Add(Me.lblReverseOilValue)
        Me.Controls.Add(Me.lblReverseDistanceValue)
        Me.Controls.Add(Me.lblOilPerBoardValue)
        Me.Controls.Add(Me.lblForwardOilValue)
        Me.Controls.Add(Me.lblForwardDistanceValue)
        Me.Controls.Add(Me.lblTotalOil)
        Me.Controls.Add(Me.lblReverseOil)
        Me.Controls.Add(Me.lblReverseDistance)
        Me.Controls.Add(Me.lblOilPerBoard)
        Me.Controls.Add(Me.lblForwardOil)
        Me.Controls.Add(Me.lblForwardDistance)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "pPatternLibrary"
        Me.Size = New System.Drawing.Size(1024, 768)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Header As Header
    Friend WithEvents lblRatioValue As Label
    Friend WithEvents lblRatio As Label
    Friend WithEvents lblTotalOilValue As Label
    Friend WithEvents lblReverseOilValue As Label
    Friend WithEvents lblReverseDistanceValue As Label
    Friend WithEvents lblOilPerBoardValue As Label
    Friend WithEvents lblForwardOilValue As Label
    Friend WithEvents lblForwardDistanceValue As Label
    Friend WithEvents lblTotalOil As Label
    Friend WithEvents lblReverseOil As Label
    Friend WithEvents lblReverseDistance As Label
    Friend WithEvents lblOilPerBoard As Label
    Friend WithEvents lblForwardOil As Label
    Friend WithEvents lblForwardDistance As Label
    Friend WithEvents lblName As Label
    Friend WithEvents lblInfo As Label
    Friend WithEvents PBar As ProgressBar
    Friend WithEvents lblNotes As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents PatList As ListBox
    Friend WithEvents CatList As ListBox
    Friend WithEvents btnDownloadTxtFile As Level2Tile
    Friend WithEvents btnDownloadPDF As Level2Tile
End Class
