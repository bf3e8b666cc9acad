' Settings page that adjusts its walk settings entry to the configured machine and sends each
' header or label click to the main form. The page, passed as Me, goes to mMain.LoadPage to switch
' pages, and window-state changes act on mMain. The clock button opens a separate modal dialog.
Imports PelviVia.MachineFunctions

Public Class pSettings
    Private mMachine As Machine
    Private mModel As MachineAndModel

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
    End Sub
    Public Sub AlwaysRunMe()
        ' Both the machine and the model come from the same stored MT setting, converted to an
        ' integer.
        mMachine = MachineFunctions.GetMachine(CInt(My.Settings.MT))
        mModel = CType(CInt(My.Settings.MT), MachineAndModel)

        ' Only FLEX and PRO are handled, so any other machine leaves the label's visibility as it
        ' was.
        Select Case mMachine
            Case Machine.FLEX
                Me.lblWalkSettings.Visible = False
            Case Machine.PRO
                Me.lblWalkSettings.Visible = True
        End Select
    End Sub

    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        mMain.LoadPage(mMain.States.StartPage, Me)
    End Sub

    Private Sub CloseBox_Click(sender As Object, e As EventArgs) Handles Header.ExitRequest
        CloseBradatix()
    End Sub

    Private Sub MaxBox_Click(sender As Object, e As EventArgs) Handles Header.MaximizeRequest
        ' Each click toggles between maximized and normal, and a minimized window goes to
        ' maximized.
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else : mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click(sender As Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub lblBradatixSettings_LabelClicked() Handles lblBradatixSettings.LabelClicked
        mMain.LoadPage(mMain.States.BradatixSettings, Me)
    End Sub

    Private Sub lblWalkSettings_LabelClicked() Handles lblWalkSettings.LabelClicked
        mMain.LoadPage(mMain.States.WalkSettings, Me)
    End Sub
    Private Sub lblHistoryMonitor_LabelClicked() Handles lblHistoryMonitor.LabelClicked
        mMain.LoadPage(mMain.States.HistoryMonitor, Me)
    End Sub

    Private Sub btnClock_LabelClicked() Handles btnClock.LabelClicked
        Try
            ' Using disposes the dialog once ShowDialog returns.
            Using form = New ClockTC
                form.ShowDialog()
            End Using

        Catch ex As Exception
            ' Shows the inner exception when there is one, otherwise the caught exception itself.
            MsgBox(If(ex.InnerException, ex).ToString)

        End Try
      
    End Sub

End Class
