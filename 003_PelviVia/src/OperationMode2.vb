Public Class OperationMode2
    ''' <summary>
    ''' Raised from the Shown handler so that the help text and the initial highlight are applied
    ''' only after the form has first been displayed.
    ''' </summary>
    Private Event LoadCompleted() 'Attach el Load Form
    ''' <summary>
    ''' Result read by the caller after the dialog closes. Only OK copies the current selection into
    ''' it, so after Cancel it keeps its earlier value (1 unless set by the caller).
    ''' </summary>
    Public Property OperationModeValue As Integer = 1
    ''' <summary>
    ''' Current selection. It starts as the constructor argument and is updated by
    ''' ToggleOperationMode only when the value is one of 1, 2, 4 or 8.
    ''' </summary>
    Private mModeValue As Integer
    ''' <summary>
    ''' Delegates passed to Me.Invoke so that label changes run on the thread that owns the form.
    ''' </summary>
    Private SetMSLabelText As delMSLabelText = AddressOf UpdateMSLabelText
    Private SetMSLabelColor As delMSLabelColor = AddressOf UpdateMSLabelColor

    Private Delegate Sub delMSLabelColor(ByVal L As Label, ByVal c As Color)
    Private Delegate Sub delMSLabelText(ByVal L As Label, ByVal msg As String)

    ''' <summary>
    ''' Only stores the mode here; the matching label is highlighted later, once LoadCompleted
    ''' fires.
    ''' </summary>
    Public Sub New(ModeValue As Integer)
        InitializeComponent()
        mModeValue = ModeValue
    End Sub
#Region "DRAG FORM"
    ''' <summary>
    ''' Cursor offset from the form's top-left corner, captured on mouse down. For example, with the
    ''' cursor at X 500 and Left at 300, posX is 200.
    ''' </summary>
    Private posX As Integer
    Private posY As Integer
    Private drag As Boolean

    Private Sub Header_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, Title.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, Title.MouseMove
        If drag Then
            ' Keeps the captured offset. If the cursor then moves to X 550, Left becomes 550 - 200
            ' = 350.
            Me.Top = Windows.Forms.Cursor.Position.Y - posY
            Me.Left = Windows.Forms.Cursor.Position.X - posX
        End If
        ' Resets the cursor on every move, whether or not a drag is in progress.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, Title.MouseDown
        drag = True
        posX = Windows.Forms.Cursor.Position.X - Me.Left
        posY = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
#End Region

    Private Sub FormTemplate_LoadCompleted() Handles Me.LoadCompleted
        HelpText()
        ToggleOperationMode(mModeValue)
    End Sub

    Private Sub FormTemplate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Lets pending paint messages finish before the label updates run.
        Application.DoEvents()
        RaiseEvent LoadCompleted()
    End Sub

    Private Sub HelpText()
        Dim Message_CleanandCondition As String
        Dim Message_Dust As String
        Dim Message_Clean As String

        Message_CleanandCondition = "Press the mode of operation you wish the pattern" & vbCr & _
                                  " to run. When the mode is selected it will turn black." & vbCr & _
                                  " " & vbCr & _
                                  "Pattern 28 is set to Clean Only, pattern 29 is Dust" & vbCr & _
                                  "Only and pattern 30 is 10 feet Oil Only."

        Message_Dust = "It is always nice to have set patterns for Clean and" & vbCr & _
                       "Dust Only. Pattern 30 will come in handy to test lane" & vbCr & _
                       "to lane settings."

        Message_Clean = "When running Just Dust, the duster will lift before" & vbCr & _
                        "the pin deck, this is so no more oil is wiped onto" & vbCr & _
                        "the pin deck."

        lblHelp1.Text = Message_CleanandCondition
        lblHelp2.Text = Message_Dust
        lblHelp3.Text = Message_Clean
    End Sub

    ''' <summary>
    ''' Packs the arguments in the delegate's parameter order; Invoke runs UpdateMSLabelText
    ''' synchronously on the form's thread.
    ''' </summary>
    Private Sub SetLabelText(ByVal L As Label, ByVal msg As String)
        Dim args(1) As Object
        args(0) = L
        args(1) = msg
        Me.Invoke(SetMSLabelText, args)
    End Sub

    Private Sub UpdateMSLabelText(ByVal L As Label, ByVal msg As String)
        L.Text = msg
    End Sub

    ''' <summary>
    ''' Works the same way as SetLabelText, but sets BackColor through SetMSLabelColor.
    ''' </summary>
    Private Sub SetLabelColor(ByVal L As Label, ByVal c As Color)
        Dim args(1) As Object
        args(0) = L
        args(1) = c
        Me.Invoke(SetMSLabelColor, args)
    End Sub

    Private Sub UpdateMSLabelColor(ByVal L As Label, ByVal c As Color)
        L.BackColor = c
    End Sub

    ''' <summary>
    ''' Highlights exactly one of the four labels in black and clears the other three. For example,
    ''' 8 blackens lblOnlyDust and stores 8. Any value outside 1, 4, 8 and 2 changes nothing and
    ''' leaves mModeValue as it was.
    ''' </summary>
    Private Sub ToggleOperationMode(OperationMode As Integer)
        Select Case OperationMode
            Case 1
                SetLabelColor(lblCleanAndCondition, Color.Black)
                SetLabelColor(lblOnlyCondition, Color.Transparent)
                SetLabelColor(lblOnlyDust, Color.Transparent)
                SetLabelColor(lblOnlyClean, Color.Transparent)
                mModeValue = 1
            Case 4
                SetLabelColor(lblCleanAndCondition, Color.Transparent)
                SetLabelColor(lblOnlyCondition, Color.Black)
                SetLabelColor(lblOnlyDust, Color.Transparent)
                SetLabelColor(lblOnlyClean, Color.Transparent)
                mModeValue = 4
            Case 8
                SetLabelColor(lblCleanAndCondition, Color.Transparent)
                SetLabelColor(lblOnlyCondition, Color.Transparent)
                SetLabelColor(lblOnlyDust, Color.Black)
                SetLabelColor(lblOnlyClean, Color.Transparent)
                mModeValue = 8
            Case 2
                SetLabelColor(lblCleanAndCondition, Color.Transparent)
                SetLabelColor(lblOnlyCondition, Color.Transparent)
                SetLabelColor(lblOnlyDust, Color.Transparent)
                SetLabelColor(lblOnlyClean, Color.Black)
                mModeValue = 2
        End Select
    End Sub

    Private Sub lblCleanAndCondition_Click(sender As Object, e As System.EventArgs) Handles lblCleanAndCondition.Click, lblOnlyClean.Click, lblOnlyCondition.Click, lblOnlyDust.Click
        ' Each of the four labels carries its mode value in Tag. A Tag that converts to an
        ' unlisted number leaves the selection unchanged.
        Dim ModeValue As Integer = CInt(CType(sender, Label).Tag)
        ToggleOperationMode(ModeValue)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        ' Publishes the selection before closing, so the caller can read it once the dialog
        ' returns.
        OperationModeValue = mModeValue
        Me.Close()
    End Sub

End Class
