<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pLibrary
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
        Me.btnWhitePapers = New PelviVia.Level2Tile()
        Me.btnInsideLine = New PelviVia.Level2Tile()
        Me.btnTechTips = New PelviVia.Level2Tile()
        Me.btnManuals = New PelviVia.Level2Tile()
        Me.btnMSDSsheets = New PelviVia.Level2Tile()
        Me.lblProductCatalogues = New PelviVia.Level2Tile()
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
        Me.Header.GoToPage = "HOME"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 41)
        Me.Header.TabIndex = 0
        Me.Header.Title = "LIBRARY"
        '
        'btnWhitePapers
        '
        Me.btnWhitePapers.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnWhitePapers.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnWhitePapers.Appearance.Options.UseBackColor = True
        Me.btnWhitePapers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnWhitePapers.Location = New System.Drawing.Point(79, 196)
        Me.btnWhitePapers.Name = "btnWhitePapers"
        Me.btnWhitePapers.Size = New System.Drawing.Size(259, 117)
        Me.btnWhitePapers.TabIndex = 1
        Me.btnWhitePapers.Title = "White Papers"
        '
        'btnInsideLine
        '
        Me.btnInsideLine.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnInsideLine.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnInsideLine.Appearance.Options.UseBackColor = True
        Me.btnInsideLine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInsideLine.Location = New System.Drawing.Point(379, 196)
        Me.btnInsideLine.Name = "btnInsideLine"
        Me.btnInsideLine.Size = New System.Drawing.Size(259, 117)
        Me.btnInsideLine.TabIndex = 2
        Me.btnInsideLine.Title = "The Inside Line"
        '
        'btnTechTips
        '
        Me.btnTechTips.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnTechTips.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnTechTips.Appearance.Options.UseBackColor = True
        Me.btnTechTips.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTechTips.Location = New System.Drawing.Point(679, 196)
        Me.btnTechTips.Name = "btnTechTips"
        Me.btnTechTips.Size = New System.Drawing.Size(259, 117)
        Me.btnTechTips.TabIndex = 3
        Me.btnTechTips.Title = "Tech Tips"
        '
        'btnManuals
        '
        Me.btnManuals.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnManuals.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnManuals.Appearance.Options.UseBackColor = True
        Me.btnManuals.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnManuals.Location = New System.Drawing.Point(79, 426)
        Me.btnManuals.Name = "btnManuals"
        Me.btnManuals.Size = New System.Drawing.Size(259, 117)
        Me.btnManuals.TabIndex = 4
        Me.btnManuals.Title = "Manuals"
        '
        'btnMSDSsheets
        '
        Me.btnMSDSsheets.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMSDSsheets.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnMSDSsheets.Appearance.Options.UseBackColor = True
        Me.btnMSDSsheets.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMSDSsheets.Location = New System.Drawing.Point(379, 426)
        Me.btnMSDSsheets.Name = "btnMSDSsheets"
        Me.btnMSDSsheets.Size = New System.Drawing.Size(259, 117)
        Me.btnMSDSsheets.TabIndex = 5
        Me.btnMSDSsheets.Title = "MSDS Sheets"
        '
        'lblProductCatalogues
        '
        Me.lblProductCatalogues.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblProductCatalogues.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.lblProductCatalogues.Appearance.Options.UseBackColor = True
        Me.lblProductCatalogues.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.lblProductCatalogues.Location = New System.Drawing.Point(679, 426)
        Me.lblProductCatalogues.Name = "lblProductCatalogues"
        Me.lblProductCatalogues.Size = New System.Drawing.Size(259, 117)
        Me.lblProductCatalogues.TabIndex = 6
        Me.lblProductCatalogues.Title = "Catalogs"
        '
        'pLibrary
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.lblProductCatalogues)
        Me.Controls.Add(Me.btnMSDSsheets)
        Me.Controls.Add(Me.btnManuals)
        Me.Controls.Add(Me.btnTechTips)
        Me.Controls.Add(Me.btnInsideLine)
        Me.Controls.Add(Me.btnWhitePapers)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "pLibrary"
        Me.Size = New System.Drawing.Size(1024, 768)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Header As Header
    Friend WithEvents btnWhitePapers As Level2Tile
    Friend WithEvents btnInsideLine As Level2Tile
    Friend WithEvents btnTechTips As Level2Tile
    Friend WithEvents btnManuals As Level2Tile
    Friend WithEvents btnMSDSsheets As Level2Tile
    Friend WithEvents lblProductCatalogues As Level2Tile
End Class
