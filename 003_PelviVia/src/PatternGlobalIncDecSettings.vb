''' <summary>
''' A draggable dialog form that lets the user step one integer setting up or down within bounds,
''' then confirm or cancel. The constructor reads the machine type from the MT setting and, together
''' with the row index, fills ValueList with the allowed values in ascending order. The four step
''' buttons read the current value back from lblCurValue, apply their step, and accept it only if it
''' stays within the first and last list entries. The caller reads EditValue after the form closes,
''' where -1 means Cancel was pressed.
''' </summary>
Public Class PatternGlobalIncDecSettings

    ''' <summary>
    ''' Selects which value range is loaded, and which row uses on/off toggling in the ±1 handlers.
    ''' </summary>
    Private mRowindex As Integer
    Private mCurValue As Integer
    Private ValueList As ArrayList

    Private mMachine As Machine
    Private mModel As MachineAndModel

    ''' <summary>
    ''' Starts as the incoming value and is updated on every accepted step; Cancel resets it to -1.
    ''' </summary>
    Public EditValue As Integer = -1

    Sub New(ByVal Item As String, ByVal RowIndex As Integer, ByVal CurValue As Integer)
        ' This call is required by the designer.
        InitializeComponent()
        mRowindex = RowIndex
        lblItem.Text = Item
        mCurValue = CurValue
        lblCurValue.Text = CurValue.ToString
        EditValue = CurValue

        ' Only the first and last entries are read later, as lower and upper bounds. If the
        ' machine or row matches no case, the list stays empty and the button handlers'
        ' ValueList(0) lookup throws.
        ValueList = New ArrayList

        ' Both the machine and the model are derived from the same MT setting converted to an
        ' integer.
        mMachine = GetMachine(CInt(My.Settings.MT))
        mModel = CType(CInt(My.Settings.MT), MachineAndModel)

        Select Case mMachine
            Case Machine.Walker
                Select Case RowIndex
                    Case 0
                        ' For example, Walker row 0 allows 10 through 55, so the buttons keep the
                        ' value between 10 and 55.
                        For i As Integer = 10 To 55
                            ValueList.Add(i)
                        Next
                    Case 1
                        For i As Integer = 3000 To 5555
                            ValueList.Add(i)
                        Next
                    Case 2
                        For i As Integer = 1 To 20
                            ValueList.Add(i)
                        Next
                    Case 3
                        For i As Integer = 10 To 770
                            ValueList.Add(i)
                        Next
                    Case 4
                        For i As Integer = 0 To 30
                            ValueList.Add(i)
                        Next
                    Case 5
                        For i As Integer = 7 To 100
                            ValueList.Add(i)
                        Next
                    Case 6
                        ' The on/off row holds only 0 and 6. The ±1 buttons are relabeled as
                        ' toggles, and the ±10 buttons are hidden because a ten-step has no
                        ' meaning here.
                        ValueList.Add(0)
                        ValueList.Add(6)
                        Me.btnPlus1.Text = "ON"
                        Me.btnMinus1.Text = "OFF"
                        btnMinus10.Visible = False
                        btnPlus10.Visible = False
                    Case 7
                        For i As Integer = 1 To 300
                            ValueList.Add(i)
                        Next
                    Case 8
                        For i As Integer = 0 To 300
                            ValueList.Add(i)
                        Next
                    Case 9
                        For i As Integer = 1 To 300
                            ValueList.Add(i)
                        Next
                    Case 10
                        For i As Integer = 1 To 300
                            ValueList.Add(i)
                        Next

                End Select

            Case Machine.FLEX

                ' FLEX has no 1–20 row, so from row 2 on its ranges shift up by one index and its
                ' on/off row is 5 rather than 6.
                Select Case RowIndex
                    Case 0
                        For i As Integer = 10 To 55
                            ValueList.Add(i)
                        Next
                    Case 1
                        For i As Integer = 3000 To 5555
                            ValueList.Add(i)
                        Next
                    Case 2
                        For i As Integer = 10 To 770
                            ValueList.Add(i)
                        Next

                    Case 3
                        For i As Integer = 0 To 30
                            ValueList.Add(i)
                        Next
                    Case 4
                        For i As Integer = 7 To 100
                            ValueList.Add(i)
                        Next
                    Case 5
                        ValueList.Add(0)
                        ValueList.Add(6)
                        Me.btnPlus1.Text = "ON"
                        Me.btnMinus1.Text = "OFF"
                        btnMinus10.Visible = False
                        btnPlus10.Visible = False
                    Case 6
                        For i As Integer = 10 To 770
                            ValueList.Add(i)
                        Next
                End Select

        End Select

    End Sub


    ''' <summary>
    ''' posX and posY hold the cursor's offset from the form's top-left corner, captured on
    ''' mouse-down.
    ''' </summary>
    Private drag As Boolean
    Private posX As Integer
    Private posY As Integer

    Private Sub Header_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, lblItem.MouseUp
        drag = False
    End Sub
    Private Sub Header_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, lblItem.MouseMove
        If drag Then
            ' Keeps that offset fixed so the form follows the cursor. For example, Left 100 with
            ' cursor X 130 gives posX 30, and moving the cursor to X 200 sets Left to 170.
            Top = Cursor.Position.Y - posY
            Left = Cursor.Position.X - posX
        End If
        Cursor = Cursors.Default
    End Sub
    Private Sub Header_HeaderMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, lblItem.MouseDown
        drag = True
        posX = Cursor.Position.X - Left
        posY = Cursor.Position.Y - Top
    End Sub

    Private Sub btnMinus1_Click(sender As System.Object, e As System.EventArgs) Handles btnMinus1.Click
        ' The label text, not a field, carries the current value between clicks, so each handler
        ' starts from what is displayed.
        Dim curval As Integer = CInt(lblCurValue.Text)

        Select Case mMachine
            Case Machine.Walker
                Select Case mRowindex
                    Case 6
                        ' Minus on the on/off row switches 6 to 0; a value already at 0 stays 0
                        ' and is simply re-applied.
                        If curval = 6 Then
                            curval = 0
                        End If
                        If curval >= CInt(ValueList(0)) Then
                            EditValue = curval
                            lblCurValue.Text = curval.ToString
                        End If
                    Case Else
                        ' A step that would fall below the first list entry is rejected and the
                        ' display is left unchanged. For example, Walker row 0 at 10 would become
                        ' 9, which is below 10, so it stays 10.
                        curval = curval - 1
                        If curval >= CInt(ValueList(0)) Then
                            EditValue = curval
                            lblCurValue.Text = curval.ToString
                        End If
                End Select
            Case Machine.FLEX
                Select Case mRowindex
                    Case 5
                        ' Same toggle as the Walker on/off row, but at FLEX row index 5.
                        If curval = 6 Then
                            curval = 0
                        End If
                        If curval >= CInt(ValueList(0)) Then
                            EditValue = curval
                            lblCurValue.Text = curval.ToString
                        End If
                    Case Else
                        curval = curval - 1
                        If curval >= CInt(ValueList(0)) Then
                            EditValue = curval
                            lblCurValue.Text = curval.ToString
                        End If
                End Select
        End Select
    End Sub

    Private Sub btnMinus10_Click(sender As System.Object, e As System.EventArgs) Handles btnMinus10.Click
        Dim curval As Integer = CInt(lblCurValue.Text)
        ' The whole ten-step must fit, because the value is not clamped. With a minimum of 10, a
        ' value of 15 would become 5, so it stays at 15.
        curval -= 10
        If curval >= CInt(ValueList(0)) Then
            EditValue = curval
            lblCurValue.Text = curval.ToString
        End If
    End Sub

    Private Sub btnPlus1_Click(sender As System.Object, e As System.EventArgs) Handles btnPlus1.Click
        Dim curval As Integer = CInt(lblCurValue.Text)
        Select Case mMachine
            Case Machine.Walker
                Select Case mRowindex
                    Case 6
                        ' Plus on the on/off row switches 0 to 6; a value already at 6 stays at 6.
                        If curval = 0 Then
                            curval = 6
                        End If
                        If curval <= CInt(ValueList(ValueList.Count - 1)) Then
                            EditValue = curval
                            lblCurValue.Text = curval.ToString
                        End If
                    Case Else
                        curval = curval + 1
                        ' The upper bound is the last list entry, which is the largest because
                        ' every list is filled in ascending order.
                        If curval <= CInt(ValueList(ValueList.Count - 1)) Then
                            EditValue = curval
                            lblCurValue.Text = curval.ToString
                        End If
                End Select
            Case Machine.FLEX
                Select Case mRowindex
                    Case 5
                        If curval = 0 Then
                            curval = 6
                        End If
                        If curval <= CInt(ValueList(ValueList.Count - 1)) Then
                            EditValue = curval
                            lblCurValue.Text = curval.ToString
                        End If
                    Case Else
                        curval = curval + 1
                        If curval <= CInt(ValueList(ValueList.Count - 1)) Then
                            EditValue = curval
                            lblCurValue.Text = curval.ToString
                        End If
                End Select
        End Select
    End Sub

    Private Sub btnPlus10_Click(sender As System.Object, e As System.EventArgs) Handles btnPlus10.Click
        Dim curval As Integer = CInt(lblCurValue.Text)
        curval += 10
        ' The value is not clamped here either. For example, Walker row 1 at 5550 would become
        ' 5560, which is above 5555, so it is rejected and stays at 5550.
        If curval <= CInt(ValueList(ValueList.Count - 1)) Then
            EditValue = curval
            lblCurValue.Text = curval.ToString
        End If
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        ' OK keeps EditValue as the last accepted value, or the original value if nothing was
        ' changed.
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' -1 lies outside every range loaded above, so the caller can tell a cancel apart from any
        ' real value.
        EditValue = -1
        Me.Close()
    End Sub
End Class
