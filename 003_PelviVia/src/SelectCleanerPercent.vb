''' <summary>
''' A dialog for picking one of seven fixed codes (1, 2, 4, 8, 10, 20, 40), each tied to a radio
''' option. The constructor pre-checks the option matching the given code. OK stores the chosen code
''' in Percent and closes the dialog, while Cancel stores -1. Mouse down, move and up on the form
''' body drag the window.
''' </summary>
Public Class SelectCleanerPercent
    Public Percent As Integer
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean

    Public Sub New(ByVal curVal As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' A curVal outside the listed codes leaves every option as the designer set it.
        Select Case curVal
            Case 1
                rdNormal.Checked = True
            Case 2
                rd5.Checked = True
            Case 4
                rd15.Checked = True
            Case 8
                rd25.Checked = True
            Case 10
                rd35.Checked = True
            Case 20
                rd45.Checked = True
            Case 40
                rd55.Checked = True
        End Select

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Header_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If drag Then
            ' For example, a press at cursor (500,300) with Left 450 and Top 280 gives posX 50 and
            ' posY 20. Moving the cursor to (600,350) then places the form at Left 550 and Top
            ' 330.
            Me.Top = Cursor.Position.Y - posY
            Me.Left = Cursor.Position.X - posX
        End If
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        drag = True
        ' These offsets keep the grabbed point under the cursor during the drag.
        posX = Cursor.Position.X - Me.Left
        posY = Cursor.Position.Y - Me.Top
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        If rdNormal.Checked Then
            Percent = 1
        End If
        If rd5.Checked Then
            Percent = 2
        End If
        If rd15.Checked Then
            Percent = 4
        End If
        If rd25.Checked Then
            Percent = 8
        End If
        If rd35.Checked Then
            Percent = 10
        End If
        If rd45.Checked Then
            Percent = 20
        End If
        If rd55.Checked Then
            Percent = 40
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' -1 marks a cancelled choice, which no option code uses.
        Percent = -1
        Me.Close()
    End Sub
End Class
