''' <summary>
''' Shows a help dialog whose title and note text are picked by the selection passed to the
''' constructor, and lets the user drag the form by its title label. The constructor stores the
''' selection, Load turns it into text, and the Title mouse down, move and up handlers share the
''' drag flag and cursor offsets to move the form.
''' </summary>
Public Class Help

    Dim mHelp As Integer
    ''' <summary>
    ''' Offset of the cursor from the form's top-left corner, in screen coordinates, taken when the
    ''' drag starts.
    ''' </summary>
    Dim posX, posY As Integer
    Dim drag As Boolean

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Title.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Title.MouseMove
        If drag Then
            ' Keeps the grab point under the cursor: with Left 100 and a press at screen X 130,
            ' posX is 30, so a cursor at X 200 gives Left 170.
            Me.Top = Cursor.Position.Y - posY
            Me.Left = Cursor.Position.X - posX
        End If
        ' Resets the pointer on every move over the title, whether or not a drag is active.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Title.MouseDown
        drag = True
        posX = Cursor.Position.X - Me.Left
        posY = Cursor.Position.Y - Me.Top
    End Sub

    Public Sub New(HelpMe As Common.HelpSelection)
        InitializeComponent()
        ' Must be set before Load runs, because Load reads it to choose the text.
        mHelp = HelpMe
    End Sub

    Private Sub Help_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only ConnectBlue sets text here, so any other selection leaves Title and Note as they
        ' were designed.
        Select Case mHelp
            Case Common.HelpSelection.ConnectBlue
                Title.Text = "How to connect to the Bluetooth device."
                ' Chr(13) separates the steps into lines inside the label.
                Note.Text = "1. Plug device into the Bradatix port on the PLC(if not already done so)" & Chr(13) &
                        "Skip #2 if your computer already has Bluetooth capability" & Chr(13) &
                        "2. If your computer doesn't have Bluetooth you will need to purchase a Bluetooth adapter. " &
                        "Once you have the adapter you will want to plug the adapter into your computer and install " &
                        "the needed drivers." & Chr(13) &
                        "3. Open or click on Bluetooth and click on Add a Device" & Chr(13) &
                        "4. Once adapter is found(named Jalmeria Adapter or Serial Adapter, click on it, then click next" & Chr(13) &
                        "5. Click on Enter the device's pairing code, then enter 1234. You should get confirmation that " &
                        "the device has been installed and ready to be used." & Chr(13) &
                        "6. Go to your device manager and expand ports(Com & LPT)" & Chr(13) &
                        "7. Note which comport is for Standard Serial over Bluetooth link. It could give you 2 options. " &
                        "The first option should be the correct port to use." & Chr(13) & Chr(13) &
                        "You should now be ready to connect your Lane Machine using the Bluetooth device." & Chr(13) &
                        "If you desire to change the pairing code, Go to [Tools] > [Change PIN] and follow directions."

        End Select
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
