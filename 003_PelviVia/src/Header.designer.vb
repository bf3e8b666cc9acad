<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Header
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Header))
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblGoTo = New System.Windows.Forms.Label
        Me.MinimizeBox = New System.Windows.Forms.PictureBox
        Me.MaximizeBox = New System.Windows.Forms.PictureBox
        Me.ExitBox = New System.Windows.Forms.PictureBox
        Me.pictureBoxBack = New System.Windows.Forms.PictureBox
        Me.HomeBox = New System.Windows.Forms.PictureBox
        CType(Me.MinimizeBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaximizeBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExitBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureBoxBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 22.0!)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(1022, 39)
        Me.lblTitle.TabIndex = 13
        Me.lblTitle.Text = "KOSIPRO"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblGoTo
        '
        Me.lblGoTo.AutoSize = True
        Me.lblGoTo.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblGoTo.Font = New System.Drawing.Font("Segoe UI", 22.0!)
        Me.lblGoTo.ForeColor = System.Drawing.Color.White
        Me.lblGoTo.Location = New System.Drawing.Point(40, 0)
        Me.lblGoTo.Name = "lblGoTo"
        Me.lblGoTo.Size = New System.Drawing.Size(99, 41)
        Me.lblGoTo.TabIndex = 22
        Me.lblGoTo.Text = "Go To"
        '
        'MinimizeBox
        '
        Me.MinimizeBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MinimizeBox.BackgroundImage = My.Resources.Resources.minimize
        Me.MinimizeBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MinimizeBox.Location = New System.Drawing.Point(874, 2)
        Me.MinimizeBox.Margin = New System.Windows.Forms.Padding(0)
        Me.MinimizeBox.Name = "MinimizeBox"
        Me.MinimizeBox.Size = New System.Drawing.Size(39, 39)
        Me.MinimizeBox.TabIndex = 21
        Me.MinimizeBox.TabStop = False
        '
        'MaximizeBox
        '
        Me.MaximizeBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MaximizeBox.BackgroundImage = My.Resources.Resources.restore
        Me.MaximizeBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.MaximizeBox.Location = New System.Drawing.Point(926, 2)
        Me.MaximizeBox.Margin = New System.Windows.Forms.Padding(0)
        Me.MaximizeBox.Name = "MaximizeBox"
        Me.MaximizeBox.Size = New System.Drawing.Size(39, 39)
        Me.MaximizeBox.TabIndex = 20
        Me.MaximizeBox.TabStop = False
        '
        'ExitBox
        '
        Me.ExitBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExitBox.BackgroundImage = My.Resources.Resources.Close
        Me.ExitBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ExitBox.Location = New System.Drawing.Point(978, 2)
        Me.ExitBox.Margin = New System.Windows.Forms.Padding(0)
        Me.ExitBox.Name = "ExitBox"
        Me.ExitBox.Size = New System.Drawing.Size(39, 39)
        Me.ExitBox.TabIndex = 19
        Me.ExitBox.TabStop = False
        '
        'pictureBoxBack
        '
        Me.pictureBoxBack.BackgroundImage = My.Resources.Resources.Previous
        Me.pictureBoxBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pictureBoxBack.Dock = System.Windows.Forms.DockStyle.Left
        Me.pictureBoxBack.Location = New System.Drawing.Point(0, 0)
        Me.pictureBoxBack.Margin = New System.Windows.Forms.Padding(0)
        Me.pictureBoxBack.Name = "pictureBoxBack"
        Me.pictureBoxBack.Size = New System.Drawing.Size(40, 39)
        Me.pictureBoxBack.TabIndex = 18
        Me.pictureBoxBack.TabStop = False
        '
        'HomeBox
        '
        Me.HomeBox.BackgroundImage = CType(resources.GetObject("HomeBox.BackgroundImage"), System.Drawing.Image)
        Me.HomeBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.HomeBox.Location = New System.Drawing.Point(361, 2)
        Me.HomeBox.Margin = New System.Windows.Forms.Padding(0)
        Me.HomeBox.Name = "HomeBox"
        Me.HomeBox.Size = New System.Drawing.Size(42, 40)
        Me.HomeBox.TabIndex = 17
        Me.HomeBox.TabStop = False
        '
        'Header
        '
        Me.Appearance.BackColor = System.Drawing.Color.DarkGray
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lblGoTo)
        Me.Controls.Add(Me.MinimizeBox)
        Me.Controls.Add(Me.MaximizeBox)
        Me.Controls.Add(Me.ExitBox)
        Me.Controls.Add(Me.pictureBoxBack)
        Me.Controls.Add(Me.HomeBox)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "Header"
        Me.Size = New System.Drawing.Size(1022, 39)
        CType(Me.MinimizeBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaximizeBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExitBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureBoxBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents lblTitle As System.Windows.Forms.Label
    Private WithEvents HomeBox As System.Windows.Forms.PictureBox
    Private WithEvents pictureBoxBack As System.Windows.Forms.PictureBox
    Private WithEvents ExitBox As System.Windows.Forms.PictureBox
    Private WithEvents MaximizeBox As System.Windows.Forms.PictureBox
    Private WithEvents MinimizeBox As System.Windows.Forms.PictureBox
    Friend WithEvents lblGoTo As System.Windows.Forms.Label

End Class
