<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pMoonWalk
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
        Me.lblHelp1 = New System.Windows.Forms.Label()
        Me.lblMoonWalkLasLaneDisabled = New DevExpress.XtraEditors.LabelControl()
        Me.lblLeftRightWalkPoll1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblRightLeftWalkPoll1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblLeftRightWalkPoll2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblRightLeftWalkPoll2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblLeftRightPoll1Value = New DevExpress.XtraEditors.LabelControl()
        Me.lblRightLeftPoll1Value = New DevExpress.XtraEditors.LabelControl()
        Me.lblLeftRightPoll2Value = New DevExpress.XtraEditors.LabelControl()
        Me.lblRightLeftPoll2Value = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnPlus1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus10 = New DevExpress.XtraEditors.LabelControl()
        Me.btnMinus1 = New DevExpress.XtraEditors.LabelControl()
        Me.SuspendLayout()
        '
        'Header
        '
        Me.Header.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.Header.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Header.Appearance.Options.UseBackColor = True
        Me.Header.Appearance.Options.UseFont = True
        Me.Header.Cursor = System.Windows.Forms.Cursors.Default
        Me.Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header.GoToPage = "MACHINE SETUP"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 41)
        Me.Header.TabIndex = 0
        Me.Header.Title = "MOON WALK"
        '
        'lblHelp1
        '
        Me.lblHelp1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblHelp1.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHelp1.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.lblHelp1.ForeColor = System.Drawing.Color.White
        Me.lblHelp1.Location = New System.Drawing.Point(570, 179)
        Me.lblHelp1.Name = "lblHelp1"
        Me.lblHelp1.Size = New System.Drawing.Size(442, 467)
        Me.lblHelp1.TabIndex = 24
        Me.lblHelp1.Text = "Label1"
        '
        'lblMoonWalkLasLaneDisabled
        '
        Me.lblMoonWalkLasLaneDisabled.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblMoonWalkLasLaneDisabled.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblMoonWalkLasLaneDisabled.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblMoonWalkLasLaneDisabled.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblMoonWalkLasLaneDisabled.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMoonWalkLasLaneDisabled.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblMoonWalkLasLaneDisabled.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblMoonWalkLasLaneDisabled.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblMoonWalkLasLaneDisabled.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblMoonWalkLasLaneDisabled.Location = New System.Drawing.Point(27, 179)
        Me.lblMoonWalkLasLaneDisabled.Name = "lblMoonWalkLasLaneDisabled"
        Me.lblMoonWalkLasLaneDisabled.Size = New System.Drawing.Size(465, 41)
        Me.lblMoonWalkLasLaneDisabled.TabIndex = 214
        Me.lblMoonWalkLasLaneDisabled.Text = "Moon Walk To Last Lane Disabled"
        '
        'lblLeftRightWalkPoll1
        '
        Me.lblLeftRightWalkPoll1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLeftRightWalkPoll1.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblLeftRightWalkPoll1.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblLeftRightWalkPoll1.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblLeftRightWalkPoll1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLeftRightWalkPoll1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblLeftRightWalkPoll1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLeftRightWalkPoll1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblLeftRightWalkPoll1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblLeftRightWalkPoll1.Location = New System.Drawing.Point(27, 260)
        Me.lblLeftRightWalkPoll1.Name = "lblLeftRightWalkPoll1"
        Me.lblLeftRightWalkPoll1.Size = New System.Drawing.Size(465, 41)
        Me.lblLeftRightWalkPoll1.TabIndex = 215
        Me.lblLeftRightWalkPoll1.Text = "Left To Right Moon Walk To Poll #1"
        '
        'lblRightLeftWalkPoll1
        '
        Me.lblRightLeftWalkPoll1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRightLeftWalkPoll1.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblRightLeftWalkPoll1.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblRightLeftWalkPoll1.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblRightLeftWalkPoll1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRightLeftWalkPoll1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblRightLeftWalkPoll1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblRightLeftWalkPoll1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblRightLeftWalkPoll1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblRightLeftWalkPoll1.Location = New System.Drawing.Point(27, 337)
        Me.lblRightLeftWalkPoll1.Name = "lblRightLeftWalkPoll1"
        Me.lblRightLeftWalkPoll1.Size = New System.Drawing.Size(465, 41)
        Me.lblRightLeftWalkPoll1.TabIndex = 216
        Me.lblRightLeftWalkPoll1.Text = "Right To Left Moon Walk To Poll #1"
        '
        'lblLeftRightWalkPoll2
        '
        Me.lblLeftRightWalkPoll2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLeftRightWalkPoll2.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblLeftRightWalkPoll2.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblLeftRightWalkPoll2.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblLeftRightWalkPoll2.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLeftRightWalkPoll2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblLeftRightWalkPoll2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLeftRightWalkPoll2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblLeftRightWalkPoll2.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblLeftRightWalkPoll2.Location = New System.Drawing.Point(27, 411)
        Me.lblLeftRightWalkPoll2.Name = "lblLeftRightWalkPoll2"
        Me.lblLeftRightWalkPoll2.Size = New System.Drawing.Size(465, 41)
        Me.lblLeftRightWalkPoll2.TabIndex = 217
        Me.lblLeftRightWalkPoll2.Text = "Left To Right Moon Walk To Poll #2"
        '
        'lblRightLeftWalkPoll2
        '
        Me.lblRightLeftWalkPoll2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRightLeftWalkPoll2.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblRightLeftWalkPoll2.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblRightLeftWalkPoll2.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblRightLeftWalkPoll2.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRightLeftWalkPoll2.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.lblRightLeftWalkPoll2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblRightLeftWalkPoll2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblRightLeftWalkPoll2.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblRightLeftWalkPoll2.Location = New System.Drawing.Point(27, 495)
        Me.lblRightLeftWalkPoll2.Name = "lblRightLeftWalkPoll2"
        Me.lblRightLeftWalkPoll2.Size = New System.Drawing.Size(465, 41)
        Me.lblRightLeftWalkPoll2.TabIndex = 218
        Me.lblRightLeftWalkPoll2.Text = "Right To Left Moon Walk To Poll #2"
        '
        'lblLeftRightPoll1Value
        '
        Me.lblLeftRightPoll1Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLeftRightPoll1Value.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblLeftRightPoll1Value.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblLeftRightPoll1Value.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblLeftRightPoll1Value.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLeftRightPoll1Value.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblLeftRightPoll1Value.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLeftRightPoll1Value.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblLeftRightPoll1Value.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblLeftRightPoll1Value.Location = New System.Drawing.Point(432, 260)
        Me.lblLeftRightPoll1Value.Name = "lblLeftRightPoll1Value"
        Me.lblLeftRightPoll1Value.Size = New System.Drawing.Size(60, 41)
        Me.lblLeftRightPoll1Value.TabIndex = 219
        '
        'lblRightLeftPoll1Value
        '
        Me.lblRightLeftPoll1Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRightLeftPoll1Value.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblRightLeftPoll1Value.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblRightLeftPoll1Value.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblRightLeftPoll1Value.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRightLeftPoll1Value.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblRightLeftPoll1Value.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblRightLeftPoll1Value.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblRightLeftPoll1Value.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblRightLeftPoll1Value.Location = New System.Drawing.Point(432, 337)
        Me.lblRightLeftPoll1Value.Name = "lblRightLeftPoll1Value"
        Me.lblRightLeftPoll1Value.Size = New System.Drawing.Size(60, 41)
        Me.lblRightLeftPoll1Value.TabIndex = 220
        '
        'lblLeftRightPoll2Value
        '
        Me.lblLeftRightPoll2Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblLeftRightPoll2Value.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblLeftRightPoll2Value.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblLeftRightPoll2Value.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblLeftRightPoll2Value.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLeftRightPoll2Value.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblLeftRightPoll2Value.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblLeftRightPoll2Value.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblLeftRightPoll2Value.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblLeftRightPoll2Value.Location = New System.Drawing.Point(432, 411)
        Me.lblLeftRightPoll2Value.Name = "lblLeftRightPoll2Value"
        Me.lblLeftRightPoll2Value.Size = New System.Drawing.Size(60, 41)
        Me.lblLeftRightPoll2Value.TabIndex = 221
        '
        'lblRightLeftPoll2Value
        '
        Me.lblRightLeftPoll2Value.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRightLeftPoll2Value.Appearance.BorderColor = System.Drawing.Color.White
        Me.lblRightLeftPoll2Value.Appearance.Font = New System.Drawing.Font("Segoe UI", 16.0!)
        Me.lblRightLeftPoll2Value.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblRightLeftPoll2Value.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRightLeftPoll2Value.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblRightLeftPoll2Value.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblRightLeftPoll2Value.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.lblRightLeftPoll2Value.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.lblRightLeftPoll2Value.Location = New System.Drawing.Point(432, 495)
        Me.lblRightLeftPoll2Value.Name = "lblRightLeftPoll2Value"
        Me.lblRightLeftPoll2Value.Size = New System.Drawing.Size(60, 41)
        Me.lblRightLeftPoll2Value.TabIndex = 222
        '
        'btnPlus10
        '
        Me.btnPlus10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus10.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnPlus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus10.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus10.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPlus10.Enabled = False
        Me.btnPlus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus10.Location = New System.Drawing.Point(423, 585)
        Me.btnPlus10.Name = "btnPlus10"
        Me.btnPlus10.Size = New System.Drawing.Size(69, 45)
        Me.btnPlus10.TabIndex = 226
        Me.btnPlus10.Text = "+10"
        '
        'btnPlus1
        '
        Me.btnPlus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnPlus1.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnPlus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnPlus1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPlus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnPlus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnPlus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnPlus1.Enabled = False
        Me.btnPlus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnPlus1.Location = New System.Drawing.Point(346, 585)
        Me.btnPlus1.Name = "btnPlus1"
        Me.btnPlus1.Size = New System.Drawing.Size(69, 45)
        Me.btnPlus1.TabIndex = 225
        Me.btnPlus1.Text = "+1"
        '
        'btnMinus10
        '
        Me.btnMinus10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus10.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnMinus10.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus10.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus10.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus10.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus10.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnMinus10.Enabled = False
        Me.btnMinus10.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus10.Location = New System.Drawing.Point(106, 585)
        Me.btnMinus10.Name = "btnMinus10"
        Me.btnMinus10.Size = New System.Drawing.Size(69, 45)
        Me.btnMinus10.TabIndex = 224
        Me.btnMinus10.Text = "-10"
        '
        'btnMinus1
        '
        Me.btnMinus1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnMinus1.Appearance.BorderColor = System.Drawing.Color.White
        Me.btnMinus1.Appearance.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus1.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnMinus1.Appearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus1.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnMinus1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnMinus1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.btnMinus1.Enabled = False
        Me.btnMinus1.ImageAlignToText = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.btnMinus1.Location = New System.Drawing.Point(29, 585)
        Me.btnMinus1.Name = "btnMinus1"
        Me.btnMinus1.Size = New System.Drawing.Size(69, 45)
        Me.btnMinus1.TabIndex = 223
        Me.btnMinus1.Text = "-1"
        '
        'pMoonWalk
        '
        Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.PelviVia.My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.btnPlus10)
        Me.Controls.Add(Me.btnPlus1)
        Me.Controls.Add(Me.btnMinus10)
        Me.Controls.Add(Me.btnMinus1)
        Me.Controls.Add(Me.lblRightLeftPoll2Value)
        Me.Controls.Add(Me.lblLeftRightPoll2Value)
        Me.Controls.Add(Me.lblRightLeftPoll1Value)
        Me.Controls.Add(Me.lblLeftRightPoll1Value)
        Me.Controls.Add(Me.lblRightLeftWalkPoll2)
        Me.Controls.Add(Me.lblLeftRightWalkPoll2)
        Me.Controls.Add(Me.lblRightLeftWalkPoll1)
        Me.Controls.Add(Me.lblLeftRightWalkPoll1)
        Me.Controls.Add(Me.lblMoonWalkLasLaneDisabled)
        Me.Controls.Add(Me.lblHelp1)
        Me.Controls.Add(Me.Header)
        Me.DoubleBuffered = True
        Me.Name = "pMoonWalk"
        Me.Size = New System.Drawing.Size(1024, 768)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Header As Header
    Friend WithEvents lblHelp1 As Label
    Friend WithEvents lblMoonWalkLasLaneDisabled As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLeftRightWalkPoll1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRightLeftWalkPoll1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLeftRightWalkPoll2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRightLeftWalkPoll2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLeftRightPoll1Value As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRightLeftPoll1Value As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLeftRightPoll2Value As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblRightLeftPoll2Value As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus1 As DevExpress.XtraEditors.LabelControl
End Class
