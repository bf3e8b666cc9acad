' Shows a draggable dialog where the user picks one of six tank configurations by clicking label
' controls, and keeps the choice as a code in gh. The overloaded constructor highlights a stored
' code first, and Load then fills the button list and the help text. Each click clears the
' highlight from every listed label, maps the clicked label's name to its code, and highlights
' that label. OK will not close while gh is 0, and Cancel writes 0 before closing, so 0 marks that
' no choice was made.
Imports DevExpress.XtraEditors

Public Class TankSelection
    ''' <summary>
    ''' Backing value for gh; 0 means nothing chosen.
    ''' </summary>
    Private _TankSelection As Integer = 0
    ''' <summary>
    ''' Holds the six selection labels and is filled in Load; the click handler walks this list to
    ''' clear the old highlight, so a label left out of it would stay highlighted.
    ''' </summary>
    Dim btns As New ArrayList
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean

    ''' <summary>
    ''' Holds one of the codes 1, 2, 4, 8, 10 or 20, or 0 when nothing is chosen or the dialog was
    ''' cancelled.
    ''' </summary>
    Property gh As Integer
        Get
            Return _TankSelection
        End Get
        Set(ByVal value As Integer)
            _TankSelection = value
        End Set
    End Property

    Private Sub LoadBtnsArrayList()
        btns.Add(btnTankAForwardBReverse)
        btns.Add(btnTankBForwardAReverse)
        btns.Add(btnOnlyTankA)
        btns.Add(btnOnlyTankB)
        btns.Add(btnBothTanks)
        btns.Add(btnAlternateTanks)
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub New(TankSelectionValue As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' This runs before Load, so btns is still empty here. It highlights the stored choice
        ' and keeps it in gh, so OK accepts it without a click.
        SetOriginalTankSelection(TankSelectionValue)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, Title.MouseUp
        drag = False
    End Sub
    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, Title.MouseMove
        ' For example, a form Left of 100 and a cursor X of 150 at mouse down give posX 50; when
        ' the cursor reaches 230, the form moves to Left 180, so the grab point stays under the
        ' pointer.
        If drag Then
            Me.Top = Cursor.Position.Y - posY
            Me.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Handles both the form and Title, so the form can be dragged by either one.
    ''' </summary>
    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, Title.MouseDown
        drag = True
        posX = Cursor.Position.X - Me.Left
        posY = Cursor.Position.Y - Me.Top
    End Sub
    Private Sub HelpText()
        lblHelp.Text = "In Choose Tank Configuration you are able to choose what oil tank or tanks to condition from. You have 6 selections to use your imagination on, 4 selections explain themselves." & vbCr &
            "Both tanks dispense oil at the same time forward and reverse, Alternate Tanks uses both tanks forward and reverse by switching tanks each time the machine applies a stream of oil to the DUO transfer system."
    End Sub
    Private Sub TankSelection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'set help text
        HelpText()

        'Load ArrayList
        LoadBtnsArrayList()
    End Sub
    ''' <summary>
    ''' Codes outside the six cases exit before gh is set, so gh stays 0 and OK refuses to close
    ''' until a label is clicked.
    ''' </summary>
    Private Sub SetOriginalTankSelection(Tank As Integer)
        'check value passed into the form and set the button previously stored.
        Select Case Tank
            Case 1
                btnTankAForwardBReverse.BackColor = Color.LightYellow
                btnTankAForwardBReverse.ForeColor = Color.Black
            Case 2
                btnTankBForwardAReverse.BackColor = Color.LightYellow
                btnTankBForwardAReverse.ForeColor = Color.Black
            Case 4
                btnOnlyTankA.BackColor = Color.LightYellow
                btnOnlyTankA.ForeColor = Color.Black
            Case 8
                btnOnlyTankB.BackColor = Color.LightYellow
                btnOnlyTankB.ForeColor = Color.Black
            Case 10
                btnBothTanks.BackColor = Color.LightYellow
                btnBothTanks.ForeColor = Color.Black
            Case 20
                btnAlternateTanks.BackColor = Color.LightYellow
                btnAlternateTanks.ForeColor = Color.Black
            Case Else
                Exit Sub
        End Select
        gh = Tank
    End Sub

    Private Sub btnTankAForwardBReverse_Click(sender As Object, e As EventArgs) Handles btnTankAForwardBReverse.Click, btnTankBForwardAReverse.Click, btnOnlyTankA.Click, btnOnlyTankB.Click, btnBothTanks.Click, btnAlternateTanks.Click
        ' All six selection labels route here, and the cast needs sender to be a LabelControl.
        Dim lbl As LabelControl = DirectCast(sender, LabelControl)


        'reset the color of all buttons
        For Each v As LabelControl In btns
            v.BackColor = Color.Transparent
            v.ForeColor = Color.White
        Next
        Application.DoEvents()

        'set the value for class data
        Select Case lbl.Name
            Case "btnTankAForwardBReverse"
                gh = 1
            Case "btnTankBForwardAReverse"
                gh = 2
            Case "btnOnlyTankA"
                gh = 4
            Case "btnOnlyTankB"
                gh = 8
            Case "btnBothTanks"
                gh = 10
            Case "btnAlternateTanks"
                gh = 20
        End Select

        'set buton selected
        lbl.BackColor = Color.LightYellow
        lbl.ForeColor = Color.Black

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Zero means neither a stored code nor a click has set gh, so the dialog stays open and
        ' shows a balloon message.
        If gh = 0 Then
            doBalloon("Tank Configuration not selected", 4)
            Exit Sub
        Else
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancel discards any choice, including a pre-highlighted one.
        gh = 0
        Me.Close()
    End Sub
    ''' <summary>
    ''' OK and Cancel share these hover handlers, so they must also be LabelControls; the font grows
    ''' to 24 on enter and returns to 20 on leave.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnTankAForwardBReverse.MouseEnter, btnTankBForwardAReverse.MouseEnter, btnOnlyTankA.MouseEnter, btnOnlyTankB.MouseEnter, btnBothTanks.MouseEnter, btnAlternateTanks.MouseEnter, btnOK.MouseEnter, btnCancel.MouseEnter
        Dim lbl As LabelControl = DirectCast(sender, LabelControl)
        lbl.Font = HoverFont(lbl.Font.FontFamily, 24)
    End Sub

    Private Sub PlusMinusButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnTankAForwardBReverse.MouseLeave, btnTankBForwardAReverse.MouseLeave, btnOnlyTankA.MouseLeave, btnOnlyTankB.MouseLeave, btnBothTanks.MouseLeave, btnAlternateTanks.MouseLeave, btnOK.MouseLeave, btnCancel.MouseLeave
        Dim lbl As LabelControl = DirectCast(sender, LabelControl)
        lbl.Font = HoverFont(lbl.Font.FontFamily, 20)
    End Sub
End Class
