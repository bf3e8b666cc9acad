' Settings page that loads saved settings into its controls and writes each change back as the
' user makes it. AlwaysRunMe fills the controls from My.Settings and then clears FormIsLoading.
' PopulateDrpThoughtware fills the model dropdown for one machine family. SaveData stores the
' chosen model and tank fields, derives the serial port status from the model, and refreshes the
' labels. The mModel field is shared by the load, selection and save code to decide whether the
' upgrade alert shows. Window and drag handlers act on the mMain form rather than on this page,
' and the COM buttons step a port number within 1 to 50.
Imports MachineFunctions

Public Class pBradatixSettings

#Region "I N I T"

    ''' <summary>
    ''' Stays True until AlwaysRunMe has copied every saved value into the controls, so the
    ''' selection handler does not save while the page is still being filled.
    ''' </summary>
    Private FormIsLoading As Boolean = True
    ''' <summary>
    ''' Machine family of the saved model, set only in AlwaysRunMe.
    ''' </summary>
    Dim mMachine As Machine
    ''' <summary>
    ''' Currently saved model. AlwaysRunMe and SaveData set it, and the Load and selection handlers
    ''' read it to decide whether to show the upgrade alert.
    ''' </summary>
    Dim mModel As MachineAndModel
#End Region

#Region "H E A D E R"

    ''' <summary>
    ''' Saves first so the current dropdown choice and tank fields are persisted before mMain
    ''' switches to the Settings state.
    ''' </summary>
    Private Sub Header_BackRequest(sender As Object, e As System.EventArgs) Handles Header.BackRequest
        SaveData()
        mMain.LoadPage(mMain.States.Settings, Me)
    End Sub

    ''' <summary>
    ''' Saves before CloseBradatix so that edits made on this page are not lost on exit.
    ''' </summary>
    Private Sub CloseBox_Click(sender As System.Object, e As System.EventArgs) Handles Header.ExitRequest
        SaveData()
        CloseBradatix()
    End Sub

    ''' <summary>
    ''' Toggles mMain, not this page, between maximized and normal; any other state, such as
    ''' minimized, goes to maximized.
    ''' </summary>
    Private Sub MaxBox_Click(sender As Object, e As System.EventArgs) Handles Header.MaximizeRequest
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click(sender As System.Object, e As System.EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

#End Region

#Region "M O V E   F O R M"

    ''' <summary>
    ''' Any mouse release on the header or the page ends a drag started in Header_HeaderMouseDown.
    ''' </summary>
    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Header.MouseUp, Me.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Offset of the cursor from mMain's top-left corner, captured at mouse down and kept constant
    ''' while dragging.
    ''' </summary>
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean

    ''' <summary>
    ''' While dragging, moves mMain so the cursor keeps the offset recorded at mouse down. For
    ''' example, with mMain.Left 100 and the cursor at X 150, posX is 50; moving the cursor to X 300
    ''' puts Left at 250.
    ''' </summary>
    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Header.MouseMove, Me.MouseMove
        If drag Then
            'Moving The Form.....
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If
        ' Runs on every move, dragging or not, so the cursor is reset to the default arrow over
        ' the header and page.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Records the screen offset between the cursor and mMain's corner so that MouseMove can place
    ''' the window relative to the cursor.
    ''' </summary>
    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Header.MouseDown, Me.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub
#End Region

#Region "M A C H I N E    C O N T R O L S"

    ''' <summary>
    ''' Rebuilds the dropdown with one MyObject per model of the given family. Each item pairs a
    ''' display name with its MachineAndModel value, which SaveData later reads back through
    ''' SelectedItem.Value.
    ''' </summary>
    Public Sub PopulateDrpThoughtware(ByRef incomingMachine As Machine)

        ' Cleared first so that switching family replaces the list instead of appending to it.
        drpThoughtware.Items.Clear()

        Select Case incomingMachine
            ' The Walker and FLEX lists each hold 32 entries in the same model order, so a given
            ' index names the same model number in either family.
            Case Machine.Walker
                drpThoughtware.Items.Add(New MyObject("Flex Walker F14", MachineAndModel.WalkerF14))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F15", MachineAndModel.WalkerF15))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F15A", MachineAndModel.WalkerF15A))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F15C", MachineAndModel.WalkerF15C))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F16", MachineAndModel.WalkerF16))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F20", MachineAndModel.WalkerF20))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F21", MachineAndModel.WalkerF21))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F21A", MachineAndModel.WalkerF21A))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F22", MachineAndModel.WalkerF22))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F22A", MachineAndModel.WalkerF22A))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F22B", MachineAndModel.WalkerF22B))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F23", MachineAndModel.WalkerF23))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F23A", MachineAndModel.WalkerF23A))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F24", MachineAndModel.WalkerF24))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F25", MachineAndModel.WalkerF25))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F26", MachineAndModel.WalkerF26))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F26A", MachineAndModel.WalkerF26A))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F26B", MachineAndModel.WalkerF26B))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F26C", MachineAndModel.WalkerF26C))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F26D", MachineAndModel.WalkerF26D))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F27", MachineAndModel.WalkerF27))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F27A", MachineAndModel.WalkerF27A))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F40", MachineAndModel.WalkerF40))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F41", MachineAndModel.WalkerF41))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F41A", MachineAndModel.WalkerF41A))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F42", MachineAndModel.WalkerF42))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F43", MachineAndModel.WalkerF43))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F43A", MachineAndModel.WalkerF43A))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F44", MachineAndModel.WalkerF44))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F44A", MachineAndModel.WalkerF44A))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F45", MachineAndModel.WalkerF45))
                drpThoughtware.Items.Add(New MyObject("Flex Walker F45A", MachineAndModel.WalkerF45A))
            Case Machine.FLEX
                drpThoughtware.Items.Add(New MyObject("Flex F14", MachineAndModel.FLEXF14))
                drpThoughtware.Items.Add(New MyObject("Flex F15", MachineAndModel.FLEXF15))
                drpThoughtware.Items.Add(New MyObject("Flex F15A", MachineAndModel.FLEXF15A))
                drpThoughtware.Items.Add(New MyObject("Flex F15C", MachineAndModel.FLEXF15C))
                drpThoughtware.Items.Add(New MyObject("Flex F16", MachineAndModel.FLEXF16))
                drpThoughtware.Items.Add(New MyObject("Flex F20", MachineAndModel.FLEXF20))
                drpThoughtware.Items.Add(New MyObject("Flex F21", MachineAndModel.FLEXF21))
                drpThoughtware.Items.Add(New MyObject("Flex F21A", MachineAndModel.FLEXF21A))
                drpThoughtware.Items.Add(New MyObject("Flex F22", MachineAndModel.FLEXF22))
                drpThoughtware.Items.Add(New MyObject("Flex F22A", MachineAndModel.FLEXF22A))
                drpThoughtware.Items.Add(New MyObject("Flex F22B", MachineAndModel.FLEXF22B))
                drpThoughtware.Items.Add(New MyObject("Flex F23", MachineAndModel.FLEXF23))
                drpThoughtware.Items.Add(New MyObject("Flex F23A", MachineAndModel.FLEXF23A))
                drpThoughtware.Items.Add(New MyObject("Flex F24", MachineAndModel.FLEXF24))
                drpThoughtware.Items.Add(New MyObject("Flex F25", MachineAndModel.FLEXF25))
                drpThoughtware.Items.Add(New MyObject("Flex F26", MachineAndModel.FLEXF26))
                drpThoughtware.Items.Add(New MyObject("Flex F26A", MachineAndModel.FLEXF26A))
                drpThoughtware.Items.Add(New MyObject("Flex F26B", MachineAndModel.FLEXF26B))
                drpThoughtware.Items.Add(New MyObject("Flex F26C", MachineAndModel.FLEXF26C))
                drpThoughtware.Items.Add(New MyObject("Flex F26D", MachineAndModel.FLEXF26D))
                drpThoughtware.Items.Add(New MyObject("Flex F27", MachineAndModel.FLEXF27))
                drpThoughtware.Items.Add(New MyObject("Flex F27A", MachineAndModel.FLEXF27A))
                drpThoughtware.Items.Add(New MyObject("Flex F40", MachineAndModel.FLEXF40))
                drpThoughtware.Items.Add(New MyObject("Flex F41", MachineAndModel.FLEXF41))
                drpThoughtware.Items.Add(New MyObject("Flex F41A", MachineAndModel.FLEXF41A))
                drpThoughtware.Items.Add(New MyObject("Flex F42", MachineAndModel.FLEXF42))
                drpThoughtware.Items.Add(New MyObject("Flex F43", MachineAndModel.FLEXF43))
                drpThoughtware.Items.Add(New MyObject("Flex F43A", MachineAndModel.FLEXF43A))
                drpThoughtware.Items.Add(New MyObject("Flex F44", MachineAndModel.FLEXF44))
                drpThoughtware.Items.Add(New MyObject("Flex F44A", MachineAndModel.FLEXF44A))
                drpThoughtware.Items.Add(New MyObject("Flex F45", MachineAndModel.FLEXF45))
                drpThoughtware.Items.Add(New MyObject("Flex F45A", MachineAndModel.FLEXF45A))

        End Select

        ' Selecting the first entry means that a family switch followed by SaveData stores that
        ' family's first model, the F14 entry.
        drpThoughtware.SelectedIndex = 0

    End Sub

#End Region

#Region "P R E   A N D   P O S T"

    ''' <summary>
    ''' Copies every persisted setting into the page's controls and labels. The dropdown must be
    ''' populated for the saved family before its Text is set further down, or there would be no
    ''' item to match.
    ''' </summary>
    Public Sub AlwaysRunMe()

        ' The family comes from the stored model value MT, which also decides which list
        ' PopulateDrpThoughtware loads.
        mMachine = MachineFunctions.GetMachine(My.Settings.MT)
        mModel = My.Settings.MT
        PopulateDrpThoughtware(mMachine)

        ' Exactly one radio of each Yes/No pair is checked, so the pair always reflects the stored
        ' Boolean.
        If My.Settings.CleanerUpgrade Then
            rdCleanerUpgradeYes.Checked = True
        Else
            rdCleanerUpgradeNo.Checked = True
        End If

        If My.Settings.VariableBuff Then
            rdVariableBuffYes.Checked = True
        Else
            rdVariableBuffNo.Checked = True
        End If

        If My.Settings.ShowCleanerData Then
            rdShowCleanerDataYes.Checked = True
        Else
            rdShowCleanerDataNo.Checked = True
        End If

        ' CheckForUpdate is stored as a string; only "0" leaves the box unchecked, and any other
        ' value, including an empty one, checks it.
        If My.Settings.CheckForUpdate = "0" Then
            chkUpdate.Checked = False
        Else
            chkUpdate.Checked = True
        End If

        If My.Settings.HideOverheadGraphLines = False Then
            chkHideOverheadLines.Checked = False
        Else
            chkHideOverheadLines.Checked = True
        End If

        lblDefaultMicrolitersValue.Text = My.Settings.DefaultMicroLiters
        ' The stored ratio is a code, not the ratio itself; GetCleanerRatioText turns it into
        ' display text.
        lblCleanerRatio.Text = GetCleanerRatioText(My.Settings.DefaultCleanerRatio)

        GetBefferSpeeds()
        lblMachine.Text = MachineFunctions.EnumToMachineAndModelString(My.Settings.MT)
        lblCommunicationPort.Text = My.Settings.Comm
        lblCenterName.Text = My.Settings.Center
        txtCenter.Text = My.Settings.Center
        ' Done after lblMachine gets the model's display string, so the dropdown shows the saved
        ' model instead of the first entry chosen by PopulateDrpThoughtware.
        drpThoughtware.Text = lblMachine.Text
        txtTankA.Text = My.Settings.TankA
        txtTankB.Text = My.Settings.TankB

        ' From here on, committed dropdown selections are saved immediately.
        FormIsLoading = False

        SetPortSettingLabel()

    End Sub

    ''' <summary>
    ''' Rebuilds the four buffer speed labels from settings; it is called again after the buffer
    ''' speed dialog closes so the labels show whatever was saved there.
    ''' </summary>
    Private Sub GetBefferSpeeds()
        lblBufferSpeed1.Text = "Buffer 1 Speed: " & My.Settings.BufferSpeed1.ToString
        lblBufferSpeed2.Text = "Buffer 2 Speed: " & My.Settings.BufferSpeed2.ToString
        lblBufferSpeed3.Text = "Buffer 3 Speed: " & My.Settings.BufferSpeed3.ToString
        lblBufferSpeed4.Text = "Buffer 4 Speed: " & My.Settings.BufferSpeed4.ToString
    End Sub

    ''' <summary>
    ''' The upgrade alert depends on mModel, which holds the enum's default until AlwaysRunMe or
    ''' SaveData has set it.
    ''' </summary>
    Private Sub pBradatixSettings_Load(sender As Object, e As EventArgs) Handles Me.Load

        SetPortSettingLabel()
        Select Case mModel
            Case MachineAndModel.WalkerF22A, MachineAndModel.FLEXF22A
                lblThoughtwareAlert.Visible = True
                lblThoughtwareAlert.Text = "Please call Tech Support to Upgrade to F22B"
        End Select
    End Sub

    ''' <summary>
    ''' PortStatus 0 and 1 each get a label text; any other value leaves the label as it was.
    ''' </summary>
    Private Sub SetPortSettingLabel()
        Select Case My.Settings.PortStatus
            Case 0
                lblPortSetting.Text = "Serial Port Setting Default 7, E, 2"
            Case 1
                lblPortSetting.Text = "Serial Port Setting  8, N, 1"
        End Select
    End Sub

#End Region

#Region "T H O U G H T W A R E"

    ''' <summary>
    ''' Switches the dropdown to the Walker list and saves at once, so the first Walker model
    ''' becomes the stored model and the port status is recomputed for it.
    ''' </summary>
    Private Sub btnWalker_Click(sender As Object, e As EventArgs) Handles btnWalker.Click
        PopulateDrpThoughtware(Machine.Walker)
        SaveData()
    End Sub

    ''' <summary>
    ''' Same as the Walker button but loads the FLEX list, so the stored model becomes the first
    ''' FLEX model.
    ''' </summary>
    Private Sub btnION_Click(sender As Object, e As EventArgs) Handles btnION.Click
        PopulateDrpThoughtware(Machine.FLEX)
        SaveData()
    End Sub

#End Region

#Region "S E T T I N G   M A C H I P"

    ''' <summary>
    ''' Anchors the PopPort popup to the button that opened it; lblClosePopPort hides it again.
    ''' </summary>
    Private Sub btnSetPort_Click(sender As Object, e As EventArgs) Handles btnSetPort.Click
        'DO PORT SETTIG
        PopPort.ParentControl = btnSetPort
        PopPort.ShowPopup(Point.Empty)
    End Sub

    Private Sub btnCheckPort_Click(sender As Object, e As EventArgs) Handles btnCheckPort.Click
        ' Opens Device Manager so staff can look up the COM number of the machine's port, where
        ' the system has one.
        Try
            ' Any failure to launch the console is swallowed, so the button simply does nothing in
            ' that case.
            System.Diagnostics.Process.Start("devmgmt.msc")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only fires for a selection the user commits. The alert is hidden first and is shown again
    ''' only if the model saved by SaveData is one of the two F22A entries.
    ''' </summary>
    Private Sub drpThoughtware_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles drpThoughtware.SelectionChangeCommitted
        lblMachine.Text = drpThoughtware.Text

        lblThoughtwareAlert.Visible = False
        ' During loading SaveData is skipped, so mModel keeps the earlier model and the alert
        ' check below uses that instead.
        If FormIsLoading = False Then SaveData()

        Select Case mModel
            Case MachineAndModel.WalkerF22A, MachineAndModel.FLEXF22A
                lblThoughtwareAlert.Visible = True
                lblThoughtwareAlert.Text = "Please call Tech Support to Upgrade to F22B"
        End Select

    End Sub

    ''' <summary>
    ''' Persists the dropdown choice and tank fields, then derives PortStatus from the chosen model
    ''' and refreshes the labels.
    ''' </summary>
    Private Sub SaveData()

        ' TW holds the list position and MT the model value; both come from the same selected
        ' item, so they describe the same entry.
        My.Settings.TW = drpThoughtware.SelectedIndex
        My.Settings.MT = DirectCast(drpThoughtware.SelectedItem, MyObject).Value
        My.Settings.TankA = txtTankA.Text
        My.Settings.TankB = txtTankB.Text

        ' Saved before the model is re-read below, so the new selection is on disk even though the
        ' port status step saves again.
        My.Settings.Save()

        Dim currMachine As Machine = MachineFunctions.GetMachine(My.Settings.MT) 'Walker or Flex
        ' The numeric value of the model enum is what EnumToMachineAndModelString receives for the
        ' label text.
        Dim currModelWithoutMachine As Integer = CInt(My.Settings.MT) 'THis is the sub type of machines..like F16A 
        mModel = My.Settings.MT

        'ERase Prev 
        lblMachine.Text = MachineFunctions.EnumToMachineAndModelString(currModelWithoutMachine) 'Gets the string representatio of a modeal for label

        'Automaticly set the serial port setting to match the machine used on settings page
        Select Case currMachine
            ' The outer case limits the port change to the two known families; a model whose
            ' family is neither leaves PortStatus untouched.
            Case Machine.Walker, Machine.FLEX
                ' Models named in this list get PortStatus 1 and all others get 0. For example,
                ' FLEXF16 gives 1, while FLEXF15 is not listed and gives 0, so the label then
                ' reads the default setting.
                Select Case mModel
                    Case MachineAndModel.WalkerF16,
                         MachineAndModel.WalkerF22, MachineAndModel.WalkerF22A,
                         MachineAndModel.WalkerF16A, MachineAndModel.WalkerF22B,
                         MachineAndModel.WalkerF17, MachineAndModel.WalkerF23,
                         MachineAndModel.WalkerF23A, MachineAndModel.WalkerF40,
                         MachineAndModel.WalkerF41, MachineAndModel.WalkerF41A,
                         MachineAndModel.WalkerF24, MachineAndModel.WalkerF42,
                         MachineAndModel.WalkerF25, MachineAndModel.WalkerF43,
                         MachineAndModel.WalkerF26, MachineAndModel.WalkerF26A,
                         MachineAndModel.WalkerF26B, MachineAndModel.WalkerF43A,
                         MachineAndModel.WalkerF26C, MachineAndModel.WalkerF27,
                         MachineAndModel.WalkerF44, MachineAndModel.WalkerF26D,
                         MachineAndModel.WalkerF44A, MachineAndModel.WalkerF27A,
                         MachineAndModel.WalkerF45, MachineAndModel.WalkerF45A,
                         MachineAndModel.FLEXF16,
                         MachineAndModel.FLEXF22, MachineAndModel.FLEXF22A,
                         MachineAndModel.FLEXF16A, MachineAndModel.FLEXF22B,
                         MachineAndModel.FLEXF17, MachineAndModel.FLEXF23,
                         MachineAndModel.FLEXF23A, MachineAndModel.FLEXF40,
                         MachineAndModel.FLEXF41, MachineAndModel.FLEXF41A,
                         MachineAndModel.FLEXF24, MachineAndModel.FLEXF42,
                         MachineAndModel.FLEXF25, MachineAndModel.FLEXF43,
                         MachineAndModel.FLEXF26, MachineAndModel.FLEXF26A,
                         MachineAndModel.FLEXF26B, MachineAndModel.FLEXF43A,
                         MachineAndModel.FLEXF26C, MachineAndModel.FLEXF27,
                         MachineAndModel.FLEXF44, MachineAndModel.FLEXF26D,
                         MachineAndModel.FLEXF44A, MachineAndModel.FLEXF27A,
                         MachineAndModel.FLEXF45, MachineAndModel.FLEXF45A
                        My.Settings.PortStatus = 1
                    Case Else
                        My.Settings.PortStatus = 0 'Default value
                End Select
        End Select
        ' A second save persists the PortStatus just chosen, and SetPortSettingLabel then shows
        ' it.
        My.Settings.Save()
        SetPortSettingLabel()

    End Sub

#End Region

#Region "P O P   M I N U S   B U T T O N S"

    ''' <summary>
    ''' Steps the COM number down by one, never below 1. Text such as "COM7" loses its first three
    ''' characters, giving 7, so the label becomes COM6; at COM1 nothing changes.
    ''' </summary>
    Private Sub btnMinus1_Click(sender As Object, e As EventArgs) Handles btnMinus1.Click
        Dim comNumber As Integer
        Dim idx As String = ""
        If lblCom.Text.Contains("COM") Then
            ' Remove(0, 3) drops the first three characters wherever "COM" appears in the text, so
            ' the prefix is assumed to lead.
            idx = lblCom.Text.Remove(0, 3)
        Else
            idx = lblCom.Text
        End If
        Try
            comNumber = CInt(idx)
        Catch ex As Exception
            ' Unparseable text is treated as port 1, which makes this button a no-op.
            comNumber = 1
        End Try

        If comNumber <> 1 Then
            comNumber -= 1
            lblCom.Text = "COM" & comNumber.ToString
            lblCommunicationPort.Text = "COM" & comNumber.ToString
            ' The new port goes to four places: both labels, the "Comm" setting and the Com
            ' variable, which must stay in step.
            WriteSettings("Comm", "COM" & comNumber.ToString)
            Com = "COM" & comNumber.ToString
        End If
    End Sub

    ''' <summary>
    ''' Steps down by ten only when the number is above 10, so the lowest result is 1. For example,
    ''' COM11 becomes COM1, while COM10 is left unchanged.
    ''' </summary>
    Private Sub btnMinus10_Click(sender As Object, e As EventArgs) Handles btnMinus10.Click
        Dim comNumber As Integer
        Dim idx As String = ""
        If lblCom.Text.Contains("COM") Then
            idx = lblCom.Text.Remove(0, 3)
        Else
            idx = lblCom.Text
        End If
        Try
            comNumber = CInt(idx)
        Catch ex As Exception
            comNumber = 1
        End Try

        If comNumber > 10 Then
            comNumber -= 10
            lblCom.Text = "COM" & comNumber.ToString
            lblCommunicationPort.Text = "COM" & comNumber.ToString
            WriteSettings("Comm", "COM" & comNumber.ToString)
            Com = "COM" & comNumber.ToString
        End If

    End Sub

    ''' <summary>
    ''' Steps up by one while the number is below 50, so COM50 is the ceiling. If the text cannot be
    ''' parsed it counts as 1 and the result is COM2.
    ''' </summary>
    Private Sub btnPlus1_Click(sender As Object, e As EventArgs) Handles btnPlus1.Click
        Dim comNumber As Integer
        Dim idx As String = ""
        If lblCom.Text.Contains("COM") Then
            idx = lblCom.Text.Remove(0, 3)
        Else
            idx = lblCom.Text
        End If
        Try
            comNumber = CInt(idx)
        Catch ex As Exception
            comNumber = 1
        End Try

        If comNumber < 50 Then
            comNumber += 1
            lblCom.Text = "COM" & comNumber.ToString
            lblCommunicationPort.Text = "COM" & comNumber.ToString
            WriteSettings("Comm", "COM" & comNumber.ToString)
            Com = "COM" & comNumber.ToString
        End If
    End Sub

    ''' <summary>
    ''' Adds ten only when the number is 40 or less, so the result never passes 50. For example,
    ''' COM40 becomes COM50, while COM41 stays as it is.
    ''' </summary>
    Private Sub btnPlus10_Click(sender As Object, e As EventArgs) Handles btnPlus10.Click
        Dim comNumber As Integer
        Dim idx As String = ""
        If lblCom.Text.Contains("COM") Then
            idx = lblCom.Text.Remove(0, 3)
        Else
            idx = lblCom.Text
        End If
        Try
            comNumber = CInt(idx)
        Catch ex As Exception
            comNumber = 1
        End Try

        If comNumber <= 40 Then
            comNumber += 10
            lblCom.Text = "COM" & comNumber.ToString
            lblCommunicationPort.Text = "COM" & comNumber.ToString
            WriteSettings("Comm", "COM" & comNumber.ToString)
            Com = "COM" & comNumber.ToString
        End If
    End Sub

#End Region

#Region "B U F F E R    S P E E D S"
    ''' <summary>
    ''' The dialog is modal and disposed after closing; the labels are then re-read from settings.
    ''' </summary>
    Private Sub btnSetBufferSpeeds_Click(sender As Object, e As EventArgs) Handles btnSetBufferSpeeds.Click
        Dim BSpeed As New BufferSpeeds
        BSpeed.ShowDialog()
        BSpeed.Dispose()
        GetBefferSpeeds()
    End Sub

#End Region

#Region "M I C R O L I T E R S"

    Private Sub btnDefaultMicroliters_Click(sender As Object, e As EventArgs) Handles btnDefaultMicroliters.Click
        ' Starts from the value currently shown and passes 20 and 80 to the dialog. CInt throws if
        ' the label does not hold a number.
        Dim incr As New IncDecValues("Enter Default Micro Liters", CInt(lblDefaultMicrolitersValue.Text), 20, 80)
        incr.ShowDialog()
        ' An EditValue of -1 means the dialog was cancelled, so nothing is written.
        If incr.EditValue = -1 Then
            'canceled
        Else
            lblDefaultMicrolitersValue.Text = incr.EditValue.ToString
            Common.WriteSettings("DefaultMicroLiters", incr.EditValue.ToString)
        End If
    End Sub

#End Region

#Region "C L E A N E R    R A T O"

    ''' <summary>
    ''' Opens the ratio picker on the stored code and, if a code comes back, stores it and updates
    ''' the label text.
    ''' </summary>
    Private Sub btnDefaultRatio_Click(sender As Object, e As EventArgs) Handles btnDefaultRatio.Click

        Dim currRatio As Integer = My.Settings.DefaultCleanerRatio
        Dim cdr As New CleanerDefaultRatio(currRatio)
        cdr.ShowDialog()

        ' A returned value equal to its type's default, which is 0 for a number, counts as no
        ' choice, so the stored ratio is kept.
        If cdr.mCleanerRatioValue = Nothing Then Exit Sub

        WriteSettings("DefaultCleanerRatio", cdr.mCleanerRatioValue)
        lblCleanerRatio.Text = GetCleanerRatioText(cdr.mCleanerRatioValue)
    End Sub

    ''' <summary>
    ''' Maps a stored ratio code to its display text. For example, 40 gives "10:1" and 400 gives
    ''' "36.5:1"; a code not listed, such as 3, returns an empty string.
    ''' </summary>
    Private Function GetCleanerRatioText(Index As Integer) As String
        Dim strRatio As String = ""
        Select Case Index
            Case 2
                strRatio = "4:1"
            Case 4
                strRatio = "5:1"
            Case 8
                strRatio = "6:1"
            Case 10
                strRatio = "7:1"
            Case 20
                strRatio = "8:1"
            Case 40
                strRatio = "10:1"
            Case 80
                strRatio = "19:1"
            Case 100
                strRatio = "24:1"
            Case 200
                strRatio = "33:1"
            Case 400
                strRatio = "36.5:1"
            Case 800
                strRatio = "40:1"
            Case 1000
                strRatio = "50:1"
        End Select
        Return strRatio
    End Function

#End Region

#Region "P O P U P   C O N T R O L S"

    ''' <summary>
    ''' Every handled control must be a LabelControl, or DirectCast throws. Entering enlarges the
    ''' font to 16, and MouseLeave restores 12.
    ''' </summary>
    Private Sub PlusMinusButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnMinus1.MouseEnter, btnPlus1.MouseEnter, btnPlus10.MouseEnter, btnMinus10.MouseEnter, btnDefaultMicroliters.MouseEnter, btnDefaultRatio.MouseEnter, btnSetPort.MouseEnter, btnSetBufferSpeeds.MouseEnter, btnION.MouseEnter, btnWalker.MouseEnter, btnSetLanes.MouseEnter, btnWriteCenterName.MouseEnter
        Dim btn As DevExpress.XtraEditors.LabelControl
        btn = DirectCast(sender, DevExpress.XtraEditors.LabelControl)
        btn.Font = HoverFont(btn.Font.FontFamily, 16)
    End Sub

    Private Sub PlusMinusButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnMinus1.MouseLeave, btnPlus1.MouseLeave, btnPlus10.MouseLeave, btnMinus10.MouseLeave, btnDefaultMicroliters.MouseLeave, btnDefaultRatio.MouseLeave, btnSetPort.MouseLeave, btnSetBufferSpeeds.MouseLeave, btnION.MouseLeave, btnWalker.MouseLeave, btnSetLanes.MouseLeave, btnWriteCenterName.MouseLeave
        Dim btn As DevExpress.XtraEditors.LabelControl
        btn = DirectCast(sender, DevExpress.XtraEditors.LabelControl)
        btn.Font = HoverFont(btn.Font.FontFamily, 12)
    End Sub

    Private Sub lblClosePopPort_Click(sender As Object, e As EventArgs) Handles lblClosePopPort.Click
        PopPort.HidePopup()
    End Sub

    ''' <summary>
    ''' The check-port button uses its own sizes: 20 on hover and 14 otherwise.
    ''' </summary>
    Private Sub btnCheckPort_MouseEnter(sender As Object, e As EventArgs) Handles btnCheckPort.MouseEnter
        btnCheckPort.Font = HoverFont(btnCheckPort.Font.FontFamily, 20)
    End Sub

    Private Sub btnCheckPort_MouseLeave(sender As Object, e As EventArgs) Handles btnCheckPort.MouseLeave
        btnCheckPort.Font = HoverFont(btnCheckPort.Font.FontFamily, 14)
    End Sub

#End Region

#Region "W R I T E   T O   L A N E"

    ''' <summary>
    ''' Pads the name with spaces and then cuts it to exactly 20 characters. For example, "Lanes"
    ''' gains 15 trailing spaces, and a 25-character name keeps only its first 20.
    ''' </summary>
    Private Sub btnWriteCenterName_Click(sender As Object, e As EventArgs) Handles btnWriteCenterName.Click
        Dim MachineCentername As String = txtCenter.Text
        Do While MachineCentername.Length < 20
            MachineCentername &= " "
        Loop
        MachineCentername = MachineCentername.Substring(0, 20)

        ' The balloon shows the padded or cut name so the user sees what will be written;
        ' answering No stops here.
        If DoQuestionBalloon("Write Center Name " & txtCenter.Text & " To Lane Machine?" & vbCr &
                             "Lane Machine has a 20 character limit." & vbCr &
                             "Name will be " & MachineCentername,
                             "OK") = DialogResult.No Then

            Exit Sub

        Else

            WrtiteCenterName("D720", MachineCentername)

        End If
    End Sub

    Public Sub WrtiteCenterName(DM As String, CenterName As String)

    End Sub

#End Region

#Region "R A D I O    B U T T O N S "

    'Cleaner Upgrade
    Private Sub rdCleanerUpgradeYes_Click(sender As Object, e As EventArgs) Handles rdCleanerUpgradeYes.Click
        ' Each radio button writes its own fixed value on Click, so the pair stores the choice
        ' without reading the other button.
        WriteSettings("CleanerUpgrade", True)
    End Sub

    Private Sub rdCleanerUpgradeNo_Click(sender As Object, e As EventArgs) Handles rdCleanerUpgradeNo.Click
        WriteSettings("CleanerUpgrade", False)
    End Sub

    'Variable Buff
    Private Sub rdVariableBuffYes_Click(sender As Object, e As EventArgs) Handles rdVariableBuffYes.Click
        WriteSettings("VariableBuff", True)
    End Sub

    Private Sub rdVariableBuffNo_Click(sender As Object, e As EventArgs) Handles rdVariableBuffNo.Click
        WriteSettings("VariableBuff", False)
    End Sub

    'Check for Update
    Private Sub chkUpdate_Click(sender As Object, e As EventArgs) Handles chkUpdate.Click
        ' Stored as "1" or "0" to match the string form that AlwaysRunMe tests against "0".
        Dim cUpdate As String
        If chkUpdate.Checked = True Then
            cUpdate = "1"
        Else
            cUpdate = "0"
        End If
        WriteSettings("CheckForUpdate", cUpdate)
    End Sub

    Private Sub chkHideOverheadLines_Click(sender As Object, e As EventArgs) Handles chkHideOverheadLines.Click
        ' NameOf ties the setting key to the property name, so renaming the property also changes
        ' the key written.
        WriteSettings(NameOf(My.Settings.HideOverheadGraphLines), chkHideOverheadLines.Checked)
    End Sub

    Private Sub rdShowCleanerData_CheckedChanged(sender As Object, e As EventArgs)
        My.Settings.Save()
    End Sub

    'Show Cleaner Data
    Private Sub rdShowCleanerDataYes_Click(sender As Object, e As EventArgs) Handles rdShowCleanerDataYes.Click
        WriteSettings(NameOf(My.Settings.ShowCleanerData), True)
    End Sub

    Private Sub rdShowCleanerDataNo_Click(sender As Object, e As EventArgs) Handles rdShowCleanerDataNo.Click
        WriteSettings(NameOf(My.Settings.ShowCleanerData), False)
    End Sub

#End Region

#Region "S E T   L A N E S"

    ''' <summary>
    ''' Edits lblLanes only; the lane count is not written to settings here.
    ''' </summary>
    Private Sub btnSetLanes_Click(sender As Object, e As EventArgs) Handles btnSetLanes.Click
        Dim lane As String = lblLanes.Text
        Dim num As NumberPad = New NumberPad("Enter Lanes In Center", lane)
        num.ShowDialog()

        ' An empty NumberPad result keeps the previous label text, or uses "32" when the label was
        ' empty too.
        If num.Numbers = "" Then
            If lane = "" Then
                lblLanes.Text = "32"
            Else
                lblLanes.Text = lane
            End If

        Else
            lblLanes.Text = num.Numbers
        End If
    End Sub

#End Region

#Region "B L U E T O O T H"

    ''' <summary>
    ''' BlueAction 1 opens SetAppCnn and 2 opens Blue; 0 or any other value opens nothing.
    ''' </summary>
    Private Sub Bluetooth_Click(sender As Object, e As EventArgs) Handles Bluetooth.Click
        Dim bt As New BluetoothQuestion
        bt.ShowDialog()

        Select Case bt.BlueAction
            Case 1  'Stay Wired 
                Dim sap As New SetAppCnn
                sap.ShowDialog()

            Case 2 'Set Bluetooth
                Dim blue As New Blue
                blue.ShowDialog()

            Case 0 'Do Nothing

        End Select

        ' Refreshed in every case so the label reflects any PortStatus change made by the dialog
        ' that was opened.
        SetPortSettingLabel()
    End Sub

    Private Sub btnConnectBlueHelp_Click(sender As Object, e As EventArgs) Handles btnConnectBlueHelp.Click

        Dim hlp As New Help(HelpSelection.ConnectBlue)
        hlp.ShowDialog()

    End Sub
#End Region

    ''' <summary>
    ''' After the dialog closes, the port label is re-read from the Comm setting so any value saved
    ''' there is shown.
    ''' </summary>
    Private Sub btnSetIP_Click(sender As Object, e As EventArgs) Handles btnSetIP.Click
        Dim ip As New SetIPAddress()
        ip.ShowDialog()

        lblCommunicationPort.Text = My.Settings.Comm
    End Sub

    Private Sub Header_Load(sender As Object, e As EventArgs) Handles Header.Load

    End Sub
End Class
