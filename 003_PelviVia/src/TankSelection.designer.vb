<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TankSelection
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnTankAForwardBReverse = New DevExpress.XtraEditors.LabelControl()
        Me.Title = New DevExpress.XtraEditors.LabelControl()
        Me.btnTankBForwardAReverse = New DevExpress.XtraEditors.LabelControl()
        Me.btnOnlyTankA = New DevExpress.XtraEditors.LabelControl()
        Me.btnOnlyTankB = New DevExpress.XtraEditors.LabelControl()
        Me.btnBothTanks = New DevExpress.XtraEditors.LabelControl()
        Me.btnAlternateTanks = New DevExpress.XtraEditors.LabelControl()
        Me.btnCancel = New DevExpress.XtraEditors.LabelControl()
        Me.btnOK = New DevExpress.XtraEditors.LabelControl()
        Me.lblHelp = New DevExpress.XtraEditors.LabelControl()
        Me.SuspendLayout()
        '
        'btnTankAForwardBReverse
        '
        Me.btnTankAForwardBReverse.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnTankAForwardBReverse.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTankAForwardBReverse.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnTankAForwardBReverse.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnTankAForwardBReverse.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnTankAForwardBReverse.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnTankAForwardBReverse.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnTankAForwardBReverse.Location = New System.Drawing.Point(26, 70)
        Me.btnTankAForwardBReverse.Name = "btnTankAForwardBReverse"
        Me.btnTankAForwardBReverse.Size = New System.Drawing.Size(531, 61)
        Me.btnTankAForwardBReverse.TabIndex = 1
        Me.btnTankAForwardBReverse.Text = "Tank ""A"" Forward Tank ""B"" Reverse"
        '
        'Title
        '
        Me.Title.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.Title.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.Appearance.ForeColor = System.Drawing.Color.White
        Me.Title.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.Title.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.Title.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.Title.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.Title.Location = New System.Drawing.Point(0, 0)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(596, 61)
        Me.Title.TabIndex = 2
        Me.Title.Text = "Choose Tank Configuration"
        '
        'btnTankBForwardAReverse
        '
        Me.btnTankBForwardAReverse.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnTankBForwardAReverse.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTankBForwardAReverse.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnTankBForwardAReverse.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnTankBForwardAReverse.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnTankBForwardAReverse.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnTankBForwardAReverse.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnTankBForwardAReverse.Location = New System.Drawing.Point(26, 145)
        Me.btnTankBForwardAReverse.Name = "btnTankBForwardAReverse"
        Me.btnTankBForwardAReverse.Size = New System.Drawing.Size(531, 61)
        Me.btnTankBForwardAReverse.TabIndex = 3
        Me.btnTankBForwardAReverse.Text = "Tank ""B"" Forward Tank ""A"" Reverse"
        '
        'btnOnlyTankA
        '
        Me.btnOnlyTankA.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnOnlyTankA.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOnlyTankA.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnOnlyTankA.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnOnlyTankA.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnOnlyTankA.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnOnlyTankA.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnOnlyTankA.Location = New System.Drawing.Point(26, 216)
        Me.btnOnlyTankA.Name = "btnOnlyTankA"
        Me.btnOnlyTankA.Size = New System.Drawing.Size(238, 61)
        Me.btnOnlyTankA.TabIndex = 4
        Me.btnOnlyTankA.Text = "Only Tank ""A"""
        '
        'btnOnlyTankB
        '
        Me.btnOnlyTankB.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnOnlyTankB.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOnlyTankB.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnOnlyTankB.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnOnlyTankB.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnOnlyTankB.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnOnlyTankB.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnOnlyTankB.Location = New System.Drawing.Point(319, 216)
        Me.btnOnlyTankB.Name = "btnOnlyTankB"
        Me.btnOnlyTankB.Size = New System.Drawing.Size(238, 61)
        Me.btnOnlyTankB.TabIndex = 5
        Me.btnOnlyTankB.Text = "Only Tank ""B"""
        '
        'btnBothTanks
        '
        Me.btnBothTanks.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnBothTanks.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBothTanks.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnBothTanks.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnBothTanks.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnBothTanks.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnBothTanks.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnBothTanks.Location = New System.Drawing.Point(26, 293)
        Me.btnBothTanks.Name = "btnBothTanks"
        Me.btnBothTanks.Size = New System.Drawing.Size(238, 61)
        Me.btnBothTanks.TabIndex = 6
        Me.btnBothTanks.Text = "Both Tanks"
        '
        'btnAlternateTanks
        '
        Me.btnAlternateTanks.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAlternateTanks.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAlternateTanks.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnAlternateTanks.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnAlternateTanks.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnAlternateTanks.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnAlternateTanks.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnAlternateTanks.Location = New System.Drawing.Point(319, 293)
        Me.btnAlternateTanks.Name = "btnAlternateTanks"
        Me.btnAlternateTanks.Size = New System.Drawing.Size(238, 61)
        Me.btnAlternateTanks.TabIndex = 7
        Me.btnAlternateTanks.Text = "Alternate Tanks"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnCancel.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnCancel.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnCancel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnCancel.Location = New System.Drawing.Point(419, 570)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(118, 61)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "CANCEL"
        '
        'btnOK
        '
        Me.btnOK.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.btnOK.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Appearance.ForeColor = System.Drawing.Color.White
        Me.btnOK.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnOK.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.btnOK.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.btnOK.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.btnOK.Location = New System.Drawing.Point(59, 570)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(118, 61)
        Me.btnOK.TabIndex = 16
        Me.btnOK.Text = "OK"
        '
        'lblHelp
        '
        Me.lblHelp.Appearance.BorderColor = System.Drawing.Color.Gray
        Me.lblHelp.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.Appearance.ForeColor = System.Drawing.Color.White
        Me.lblHelp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblHelp.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.lblHelp.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.lblHelp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblHelp.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.lblHelp.Location = New System.Drawing.Point(26, 360)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(531, 183)
        Me.lblHelp.TabIndex = 18
        Me.lblHelp.Text = "6:1"
        '
        'TankSelection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(596, 663)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAlternateTanks)
        Me.Controls.Add(Me.btnBothTanks)
        Me.Controls.Add(Me.btnOnlyTankB)
        Me.Controls.Add(Me.btnOnlyTankA)
        Me.Controls.Add(Me.btnTankBForwardAReverse)
        Me.Controls.Add(Me.Title)
        Me.Controls.Add(Me.btnTankAForwardBReverse)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "TankSelection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TankSelection"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnTankAForwardBReverse As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Title As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnTankBForwardAReverse As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnOnlyTankA As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnOnlyTankB As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnBothTanks As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAlternateTanks As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnCancel As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnOK As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHelp As DevExpress.XtraEditors.LabelControl
End Class
