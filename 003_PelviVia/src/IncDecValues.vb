''' <summary>
''' Lets the user step an integer by 1 or 10 between a minimum and maximum. Each step button reads
''' the value back from the label, applies the step, and stores the result in the label and
''' EditValue only if it stays in range. OK closes keeping the last accepted value, Cancel resets
''' EditValue to -1, and dragging the item label or the form moves the window.
''' </summary>
Public Class IncDecValues

    Dim mCurValue As Integer
    Dim mMinValue As Integer
    Dim mMaxValue As Integer
    ''' <summary>
    ''' Stays -1 until a step is accepted, so OK without a step reports the same as Cancel.
    ''' </summary>
    Public EditValue As Integer = -1

    Public Sub New(ByVal Item As String, ByVal CurValue As Integer, ByVal MinValue As Integer, ByVal MaxValue As Integer)
        InitializeComponent()
        Me.lblItem.Text = Item
        mCurValue = CurValue
        mMinValue = MinValue
        mMaxValue = MaxValue
        Me.lblCurValue.Text = CurValue.ToString()
    End Sub

#Region "Form anbewegen"
    ''' <summary>
    ''' Cursor offset from the form's top-left corner at mouse-down, kept constant while dragging.
    ''' </summary>
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean
    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblItem.MouseUp, lblItem.MouseUp, MyBase.MouseUp
        drag = False
    End Sub
    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblItem.MouseMove, MyBase.MouseMove
        If drag Then
            ' Example: Left 100 and cursor X 130 give posX 30; with the cursor at X 200, Left
            ' becomes 170.
            Me.Top = (Windows.Forms.Cursor.Position.Y - posY)
            Me.Left = Windows.Forms.Cursor.Position.X - posX
        End If
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblItem.MouseDown, MyBase.MouseDown
        drag = True
        posX = Windows.Forms.Cursor.Position.X - Me.Left
        posY = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
#End Region

    Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
        Dim CurValue As Integer = lblCurValue.Text
        CurValue -= 1
        ' Out-of-range steps are dropped, not clamped: with 5 shown and minimum 0, minus 10 leaves
        ' 5.
        If CurValue >= mMinValue Then
            Me.EditValue = CurValue
            lblCurValue.Text = CurValue.ToString()
        End If
    End Sub

    Private Sub btnMinus10_Click(sender As Object, e As EventArgs) Handles btnMinus10.Click
        Dim CurValue As Integer = lblCurValue.Text
        CurValue -= 10
        If CurValue >= mMinValue Then
            Me.EditValue = CurValue
            lblCurValue.Text = CurValue.ToString()
        End If
    End Sub

    Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click
        Dim CurValue As Integer = lblCurValue.Text
        CurValue += 1
        If CurValue <= mMaxValue Then
            Me.EditValue = CurValue
            lblCurValue.Text = CurValue.ToString()
        End If
    End Sub

    Private Sub btnPlus10_Click(sender As Object, e As EventArgs) Handles btnPlus10.Click
        Dim CurValue As Integer = lblCurValue.Text
        CurValue += 10
        ' Upward steps past mMaxValue are likewise dropped.
        If CurValue <= mMaxValue Then
            Me.EditValue = CurValue
            lblCurValue.Text = CurValue.ToString()
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.EditValue = -1
        Me.Close()
    End Sub
End Class
