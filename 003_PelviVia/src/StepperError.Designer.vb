<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StepperError
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnStepperCodes = New System.Windows.Forms.Panel()
        Me.lblHelp1 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Header = New PelviVia.Header()
        Me.lblHelp2 = New System.Windows.Forms.Label()
        Me.lblCommon = New System.Windows.Forms.Label()
        Me.pnStepperCodes.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnStepperCodes
        '
        Me.pnStepperCodes.Controls.Add(Me.lblHelp1)
        Me.pnStepperCodes.Controls.Add(Me.Label32)
        Me.pnStepperCodes.Controls.Add(Me.Label33)
        Me.pnStepperCodes.Controls.Add(Me.Label34)
        Me.pnStepperCodes.Controls.Add(Me.Label35)
        Me.pnStepperCodes.Controls.Add(Me.Label36)
        Me.pnStepperCodes.Controls.Add(Me.Label37)
        Me.pnStepperCodes.Controls.Add(Me.Label38)
        Me.pnStepperCodes.Controls.Add(Me.Label39)
        Me.pnStepperCodes.Controls.Add(Me.Label20)
        Me.pnStepperCodes.Controls.Add(Me.Label21)
        Me.pnStepperCodes.Controls.Add(Me.Label22)
        Me.pnStepperCodes.Controls.Add(Me.Label23)
        Me.pnStepperCodes.Controls.Add(Me.Label24)
        Me.pnStepperCodes.Controls.Add(Me.Label25)
        Me.pnStepperCodes.Controls.Add(Me.Label26)
        Me.pnStepperCodes.Controls.Add(Me.Label27)
        Me.pnStepperCodes.Controls.Add(Me.Label11)
        Me.pnStepperCodes.Controls.Add(Me.Label10)
        Me.pnStepperCodes.Controls.Add(Me.Label9)
        Me.pnStepperCodes.Controls.Add(Me.Label8)
        Me.pnStepperCodes.Controls.Add(Me.Label7)
        Me.pnStepperCodes.Controls.Add(Me.Label6)
        Me.pnStepperCodes.Controls.Add(Me.Label5)
        Me.pnStepperCodes.Controls.Add(Me.Label4)
        Me.pnStepperCodes.Controls.Add(Me.Label3)
        Me.pnStepperCodes.Controls.Add(Me.Label2)
        Me.pnStepperCodes.Controls.Add(Me.Label12)
        Me.pnStepperCodes.Location = New System.Drawing.Point(133, 188)
        Me.pnStepperCodes.Name = "pnStepperCodes"
        Me.pnStepperCodes.Size = New System.Drawing.Size(737, 351)
        Me.pnStepperCodes.TabIndex = 226
        '
        'lblHelp1
        '
        Me.lblHelp1.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp1.Font = New System.Drawing.Font("Segoe UI Semibold", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp1.Location = New System.Drawing.Point(3, 250)
        Me.lblHelp1.Name = "lblHelp1"
        Me.lblHelp1.Size = New System.Drawing.Size(731, 91)
        Me.lblHelp1.TabIndex = 68
        Me.lblHelp1.Text = "Label1"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(490, 222)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(244, 28)
        Me.Label32.TabIndex = 67
        Me.Label32.Text = "Red Red Red Red____"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(490, 194)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(244, 28)
        Me.Label33.TabIndex = 66
        Me.Label33.Text = "Red Red Red________"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(490, 166)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(244, 28)
        Me.Label34.TabIndex = 65
        Me.Label34.Text = "Red Red____________"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(490, 138)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(244, 28)
        Me.Label35.TabIndex = 64
        Me.Label35.Text = "Red________________"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(490, 110)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(244, 28)
        Me.Label36.TabIndex = 63
        Me.Label36.Text = "____RED_____"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(490, 82)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(244, 28)
        Me.Label37.TabIndex = 62
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(490, 54)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(244, 28)
        Me.Label38.TabIndex = 61
        Me.Label38.Text = "____GREEN____"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(490, 30)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(244, 28)
        Me.Label39.TabIndex = 60
        Me.Label39.Text = "Green"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(246, 222)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(244, 28)
        Me.Label20.TabIndex = 59
        Me.Label20.Text = "QUICK"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(246, 194)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(244, 28)
        Me.Label21.TabIndex = 58
        Me.Label21.Text = "QUICK"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(246, 166)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(244, 28)
        Me.Label22.TabIndex = 57
        Me.Label22.Text = "QUICK"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(246, 138)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(244, 28)
        Me.Label23.TabIndex = 56
        Me.Label23.Text = "QUICK"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(246, 110)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(244, 28)
        Me.Label24.TabIndex = 55
        Me.Label24.Text = "QUICK"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(246, 82)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(244, 28)
        Me.Label25.TabIndex = 54
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(246, 54)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(244, 28)
        Me.Label26.TabIndex = 53
        Me.Label26.Text = "EVEN"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(246, 30)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(244, 28)
        Me.Label27.TabIndex = 52
        Me.Label27.Text = "STEADY"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(3, 222)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(244, 28)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "Short Circuit"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(3, 194)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(244, 28)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "Signal Frequency High"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(3, 166)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(244, 28)
        Me.Label9.TabIndex = 49
        Me.Label9.Text = "Under Voltage Warning"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(3, 138)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(244, 28)
        Me.Label8.TabIndex = 48
        Me.Label8.Text = "Over Voltage"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(3, 110)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(244, 28)
        Me.Label7.TabIndex = 47
        Me.Label7.Text = "Temperature Fault"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(3, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(244, 28)
        Me.Label6.TabIndex = 46
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(3, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(244, 28)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Amplifier Deactivated"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(3, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(244, 28)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Amplifier Activated"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Maroon
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(490, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(244, 28)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "LED Color"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Maroon
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(246, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(244, 28)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "Flash Code"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Maroon
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(3, 2)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(244, 28)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "Function"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.Header.GoToPage = "MACHINE ERRORS"
        Me.Header.HeaderBackColor = System.Drawing.Color.Transparent
        Me.Header.HomeButtonVisible = False
        Me.Header.Location = New System.Drawing.Point(0, 0)
        Me.Header.MaximizeButtonVisible = False
        Me.Header.MinimizeButtonVisible = False
        Me.Header.Name = "Header"
        Me.Header.resizeDir = PelviVia.Header.ResizeDirection.None
        Me.Header.Size = New System.Drawing.Size(1024, 51)
        Me.Header.TabIndex = 227
        Me.Header.Title = "STEPPER ERROR"
        '
        'lblHelp2
        '
        Me.lblHelp2.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp2.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp2.ForeColor = System.Drawing.Color.White
        Me.lblHelp2.Location = New System.Drawing.Point(127, 546)
        Me.lblHelp2.Name = "lblHelp2"
        Me.lblHelp2.Size = New System.Drawing.Size(740, 218)
        Me.lblHelp2.TabIndex = 228
        Me.lblHelp2.Text = "Label1"
        '
        'lblCommon
        '
        Me.lblCommon.BackColor = System.Drawing.Color.Transparent
        Me.lblCommon.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommon.ForeColor = System.Drawing.Color.White
        Me.lblCommon.Location = New System.Drawing.Point(136, 54)
        Me.lblCommon.Name = "lblCommon"
        Me.lblCommon.Size = New System.Drawing.Size(731, 131)
        Me.lblCommon.TabIndex = 229
        Me.lblCommon.Text = "Label1"
        '
        'StepperError
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources._1366_pattern_bck
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.lblCommon)
        Me.Controls.Add(Me.lblHelp2)
        Me.Controls.Add(Me.Header)
        Me.Controls.Add(Me.pnStepperCodes)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "StepperError"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "StepperError"
        Me.pnStepperCodes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnStepperCodes As Panel
    Friend WithEvents lblHelp1 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Header As PelviVia.Header
    Friend WithEvents lblHelp2 As Label
    Friend WithEvents lblCommon As Label
End Class
