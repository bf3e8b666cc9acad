''' <summary>
''' A dialog for editing one numeric setting by stepping it up or down by 1 or 10, with the allowed
''' range picked by the row index given to the constructor. Each constructor fills ValueList in
''' ascending order, and the step buttons use only its first and last entries as the minimum and
''' maximum. EditValue stays -1 until a step lands in range, and Cancel sets it back to -1, so after
''' the form closes a caller would see -1 for no change. The form can be dragged by its body or its
''' item label.
''' </summary>
Public Class IncDecSettings


    Private mRowindex As Integer
    Private mCurValue As Integer

    ''' <summary>
    ''' Allowed values in ascending order. If RowIndex matches no Case, the list stays empty, and
    ''' any step button then fails when it reads an entry.
    ''' </summary>
    Private ValueList As ArrayList


    Private mAdvancedBufferDrop As Integer
    Private mForwardDistance As Integer

    ''' <summary>
    ''' Holds -1 until a step lands in range, and then holds the last accepted value.
    ''' </summary>
    Public EditValue As Integer = -1
    Public BufferDrop As Integer = -1

    Public Sub New(ByVal Item As String, ByVal RowIndex As Integer, ByVal CurValue As Integer)
        InitializeComponent()
        mRowindex = RowIndex
        LblItem.Text = Item
        mCurValue = CurValue
        Me.lblCurValue.Text = CurValue.ToString

        ValueList = New ArrayList

        Select Case RowIndex
            Case 0 ' Advanced Speed 10 - 60
                For i = 10 To 60
                    ValueList.Add(i)
                Next
            Case 1 ' NormalSpeed 10 - 55
                For i = 10 To 55
                    ValueList.Add(i)
                Next
            ' Two values, 0 and 1, shown as ON and OFF. The ±10 buttons are hidden because a step
            ' of 10 always leaves this range.
            Case 5 ' ElongatedYarn
                For i = 0 To 1
                    ValueList.Add(i)
                Next
                Me.btnPlus1.Text = "ON"
                Me.btnMinus1.Text = "OFF"
                Me.btnMinus10.Visible = False
                Me.btnPlus10.Visible = False
            Case 9 ' ' pigtail Take Up  1-59
                For i = 1 To 59
                    ValueList.Add(i)
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Same as the first constructor, plus Travel, which sets the upper bound for row 4.
    ''' </summary>
    Public Sub New(ByVal Item As String, ByVal RowIndex As Integer, ByVal CurValue As Integer, ByVal Travel As Integer)
        ' This call is required by the designer.
        InitializeComponent()
        mRowindex = RowIndex
        lblItem.Text = Item
        mCurValue = CurValue
        Me.lblCurValue.Text = CurValue.ToString
        'Buffer In speed 10 - 60
        'Buffer Advance Speed 10 - 60
        'Buffer stop between 10 to Travel distance
        'Buffer Normal speed between 10 to 25 steps 
        'Buffer time  without storage 0 - 1 , 0 = disable 1= enable

        Dim i As Integer

        'Advanced BufferDrop Speed: Minimum 10mm per second increase, maximum 60mm per second in step of 1.  
        'Forward Distance (mm) in step of 10 mm:Minimum 10mm increase, maximum Winding Traverse/Yarn Lead distance.  
        mForwardDistance = Travel

        ValueList = New ArrayList


        Select Case RowIndex
            Case 0 ' Advanced Speed 10 - 60
                For i = 10 To 60
                    ValueList.Add(i)
                Next
            Case 1 ' NormalSpeed 10 - 55
                For i = 10 To 55
                    ValueList.Add(i)
                Next
            Case 4 '10-10mm, Step: 10mm
                ' The range is 10 to Travel inclusive; for example, Travel 120 gives a maximum of
                ' 120. If Travel is below 10, nothing is added.
                For i = 10 To Travel
                    ValueList.Add(i)
                Next
        End Select


    End Sub


#Region "Mouse Drag Drop Section"
    ''' <summary>
    ''' The cursor's offset from the form's corner, taken at mouse-down, so the form keeps the same
    ''' offset under the cursor while it moves.
    ''' </summary>
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean
    Private Sub Header_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp, lblItem.MouseUp, lblItem.MouseUp
        drag = False
    End Sub
    Private Sub Header_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove, lblItem.MouseMove
        If drag Then
            Me.Top = System.Windows.Forms.Cursor.Position.Y - posY
            Me.Left = System.Windows.Forms.Cursor.Position.X - posX
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, lblItem.MouseDown
        drag = True
        posX = Cursor.Position.X - Me.Left
        posY = Cursor.Position.Y - Me.Top
    End Sub
#End Region


    Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
        Dim CurVal As Integer
        ' The running value is read back from the label text rather than from mCurValue, so each
        ' step builds on the last accepted value.
        CurVal = lblCurValue.Text

        CurVal -= 1
        ' A step that falls out of range is ignored, not clamped. For example, at 15 with a
        ' minimum of 10, pressing -10 gives 5, so the value stays 15.
        If CurVal >= CInt(ValueList(0)) Then
            EditValue = CurVal
            lblCurValue.Text = CurVal.ToString
        End If

    End Sub

    Private Sub btnMinus10_Click(sender As Object, e As EventArgs) Handles btnMinus10.Click
        Dim CurVal As Integer
        CurVal = lblCurValue.Text

        CurVal -= 10
        If CurVal >= CInt(ValueList(0)) Then
            EditValue = CurVal
            lblCurValue.Text = CurVal.ToString
        End If

    End Sub

    Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click
        Dim CurVal As Integer
        CurVal = lblCurValue.Text

        CurVal += 1
        Dim lastitem As Integer = ValueList.Count - 1
        ' The last entry is the maximum because the list is filled in ascending order.
        If CurVal <= CInt(ValueList(lastitem)) Then
            EditValue = CurVal
            lblCurValue.Text = CurVal.ToString
        End If
    End Sub

    Private Sub btnPlus10_Click(sender As Object, e As EventArgs) Handles btnPlus10.Click
        Dim CurVal As Integer
        CurVal = lblCurValue.Text

        CurVal += 10
        Dim lastitem As Integer = ValueList.Count - 1
        If CurVal <= CInt(ValueList(lastitem)) Then
            EditValue = CurVal
            lblCurValue.Text = CurVal.ToString
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Closes the form and leaves EditValue as the last accepted step, or -1 if no step was
        ' made.
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Discards any steps so the caller sees -1.
        EditValue = -1
        BufferDrop = -1
        Me.Close()
    End Sub
End Class
