''' <summary>
''' A dialog that lets the user pick one of twelve preset water-to-cleaner ratios by clicking
''' labels, and that hands the choice back through mCleanerRatioValue once the form closes. The
''' constructor stores the incoming value and highlights its label before the form loads. Load fills
''' btns so that each later click can reset every label's colors before it highlights the clicked
''' one. OK will not close while the value is 0, and Cancel forces it to 0, so the caller treats 0
''' as "no ratio chosen". The form is dragged by its body or by Title.
''' </summary>
Public Class CleanerMainRatio
    ''' <summary>
    ''' The caller reads this after the form closes; 0 means nothing selected or the dialog was
    ''' cancelled.
    ''' </summary>
    Public Property mCleanerRatioValue As Integer = 0
    ''' <summary>
    ''' This stays empty until Load runs, and the click handler's reset loop walks it.
    ''' </summary>
    Dim btns As New ArrayList()
    ''' <summary>
    ''' posX and posY hold the cursor's offset from the form's top-left corner, captured on mouse
    ''' down.
    ''' </summary>
    Private posX As Integer
    Private posY As Integer
    Private drag As Boolean

    Sub New(ByVal CleanerMainRatioValue As Integer)
        ' This call is required by the designer.
        InitializeComponent()

        ' This must follow InitializeComponent because it sets colors on the designer-created
        ' labels.
        SetCleanerRatioMainMixValueOnFormOpen(CleanerMainRatioValue)

    End Sub

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, Title.MouseUp
        drag = False
    End Sub
    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, Title.MouseMove
        ' The form moves so the grab offset stays fixed. For example, a cursor at 500,300 on a
        ' form at 400,250 gives posX=100 and posY=50, and a move to 520,310 places the form at
        ' 420,260.
        If drag Then
            Me.Top = Cursor.Position.Y - posY
            Me.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, Title.MouseDown
        drag = True
        posX = Cursor.Position.X - Me.Left
        posY = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub LoadBtnsArrayList()
        btns.Add(lbl4)
        btns.Add(lbl5)
        btns.Add(lbl6)
        btns.Add(lbl7)
        btns.Add(lbl8)
        btns.Add(lbl10)
        btns.Add(lbl19)
        btns.Add(lbl24)
        btns.Add(lbl33)
        btns.Add(lbl36)
        btns.Add(lbl40)
        btns.Add(lbl50)

    End Sub
    Private Sub HelpText()
        lblHelp.Text = "Press one of the Water to Cleaner Ratio's above for the main cleaning mix for this pattern. Go to Cleaner Pump Calibration on the keypad to make adjustments to any of these presets."
    End Sub

    Private Sub CleanerMainRatio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        HelpText()
        LoadBtnsArrayList()

    End Sub

    ''' <summary>
    ''' A value outside the twelve cases is still stored, but no label is highlighted, and OK will
    ''' accept it because it is not 0.
    ''' </summary>
    Private Sub SetCleanerRatioMainMixValueOnFormOpen(ByVal RatioValue As Integer)
        mCleanerRatioValue = RatioValue
        Select Case RatioValue
            Case 2
                lbl4.BackColor = Color.LightYellow
                lbl4.ForeColor = Color.Black
            Case 4
                lbl5.BackColor = Color.LightYellow
                lbl5.ForeColor = Color.Black
            Case 8
                lbl6.BackColor = Color.LightYellow
                lbl6.ForeColor = Color.Black
            Case 10
                lbl7.BackColor = Color.LightYellow
                lbl7.ForeColor = Color.Black
            Case 20
                lbl8.BackColor = Color.LightYellow
                lbl8.ForeColor = Color.Black
            Case 40
                lbl10.BackColor = Color.LightYellow
                lbl10.ForeColor = Color.Black
            Case 80
                lbl19.BackColor = Color.LightYellow
                lbl19.ForeColor = Color.Black
            Case 100
                lbl24.BackColor = Color.LightYellow
                lbl24.ForeColor = Color.Black
            Case 200
                lbl33.BackColor = Color.LightYellow
                lbl33.ForeColor = Color.Black
            Case 400
                lbl36.BackColor = Color.LightYellow
                lbl36.ForeColor = Color.Black
            Case 800
                lbl40.BackColor = Color.LightYellow
                lbl40.ForeColor = Color.Black
            Case 1000
                lbl50.BackColor = Color.LightYellow
                lbl50.ForeColor = Color.Black
        End Select

    End Sub

    ''' <summary>
    ''' Label names do not match their values, so lbl4 gives 2 and lbl50 gives 1000; the mapping
    ''' here must stay in step with the Select in SetCleanerRatioMainMixValueOnFormOpen.
    ''' </summary>
    Private Sub lbl4_Click(sender As Object, e As EventArgs) Handles lbl5.Click, lbl10.Click, lbl8.Click, lbl7.Click, lbl6.Click, lbl50.Click, lbl40.Click, lbl36.Click, lbl33.Click, lbl24.Click, lbl19.Click, lbl4.Click

        Dim labelControl = CType(sender, DevExpress.XtraEditors.LabelControl)

        ' Clearing every label first leaves only one highlighted at a time, including the one the
        ' constructor marked.
        For Each button As DevExpress.XtraEditors.LabelControl In btns
            button.BackColor = Color.Transparent
            button.ForeColor = Color.White
        Next

        ' This processes pending window messages, so the cleared colors can repaint before the new
        ' highlight is applied.
        Application.DoEvents()
        Select Case labelControl.Name
            Case "lbl4"
                Me.mCleanerRatioValue = 2
            Case "lbl5"
                Me.mCleanerRatioValue = 4
            Case "lbl6"
                Me.mCleanerRatioValue = 8
            Case "lbl7"
                Me.mCleanerRatioValue = 10
            Case "lbl8"
                Me.mCleanerRatioValue = 20
            Case "lbl10"
                Me.mCleanerRatioValue = 40
            Case "lbl19"
                Me.mCleanerRatioValue = 80
            Case "lbl24"
                Me.mCleanerRatioValue = 100
            Case "lbl33"
                Me.mCleanerRatioValue = 200
            Case "lbl36"
                Me.mCleanerRatioValue = 400
            Case "lbl40"
                Me.mCleanerRatioValue = 800
            Case "lbl50"
                Me.mCleanerRatioValue = 1000
        End Select
        ' The sender is highlighted even if its name matched no case, because these lines sit
        ' outside the Select.
        labelControl.BackColor = Color.LightYellow
        labelControl.ForeColor = Color.Black
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' A zero value keeps the dialog open and shows a notice instead of returning no selection
        ' through OK.
        If mCleanerRatioValue = 0 Then
            doBalloon("Cleaner Ratio not selected", 4)
            Exit Sub
        Else
            Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Setting the value to 0 lets the caller tell a cancel apart from a confirmed choice.
        mCleanerRatioValue = 0
        Close()
    End Sub
    Private Sub PlusMinusButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnCancel.MouseEnter, btnOK.MouseEnter, lbl50.MouseEnter, lbl40.MouseEnter, lbl36.MouseEnter, lbl33.MouseEnter, lbl24.MouseEnter, lbl19.MouseEnter, lbl10.MouseEnter, lbl8.MouseEnter, lbl7.MouseEnter, lbl6.MouseEnter, lbl5.MouseEnter, lbl4.MouseEnter
        Dim plusMinusButton As DevExpress.XtraEditors.LabelControl
        ' btnOK and btnCancel are wired here too, so the cast requires them to be LabelControls as
        ' well.
        plusMinusButton = CType(sender, DevExpress.XtraEditors.LabelControl)
        ' The label grows to 24 on hover, and MouseLeave sets it back to 20.
        plusMinusButton.Font = HoverFont(plusMinusButton.Font.FontFamily, 24)
    End Sub

    Private Sub PlusMinusButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnCancel.MouseLeave, btnOK.MouseLeave, lbl50.MouseLeave, lbl40.MouseLeave, lbl36.MouseLeave, lbl33.MouseLeave, lbl24.MouseLeave, lbl19.MouseLeave, lbl10.MouseLeave, lbl8.MouseLeave, lbl7.MouseLeave, lbl6.MouseLeave, lbl5.MouseLeave, lbl4.MouseLeave
        Dim plusMinusButton As DevExpress.XtraEditors.LabelControl
        plusMinusButton = CType(sender, DevExpress.XtraEditors.LabelControl)
        plusMinusButton.Font = HoverFont(plusMinusButton.Font.FontFamily, 20)
    End Sub
End Class
