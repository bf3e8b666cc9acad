''' <summary>
''' Serves as a screen inside the main form, mMain. Its header's back, exit, maximize and minimize
''' requests act on mMain, and a mouse press on the header or the screen itself lets the user drag
''' mMain around. Six library labels each open a fixed web address in the default browser. Each one
''' first checks for a connection and shows a balloon message if there is none or the launch fails.
''' </summary>
Public Class pLibrary
#Region "Form controls"

    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        ' Passing Me lets LoadPage know which screen is being left when it returns to the start
        ' page state.
        mMain.LoadPage(mMain.States.StartPage, Me)
    End Sub

    Private Sub CloseBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
        Common.CloseBradatix()
    End Sub

    Private Sub MaxBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.MaximizeRequest
        ' Acts as a toggle: only a maximized window is restored to normal, and every other state,
        ' minimized included, becomes maximized.
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub MinBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Drag state shared by the three mouse handlers below. The flag is set on mouse down and
    ''' cleared on mouse up, and posX and posY hold the cursor's screen offset from mMain's top-left
    ''' corner.
    ''' </summary>
    Private drag As Boolean
    Private posX As Integer
    Private posY As Integer

    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles Header.MouseUp, Me.MouseUp
        drag = False
    End Sub

    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles Header.MouseMove, Me.MouseMove
        If drag = True Then
            ' Keeps the grab offset fixed. For example, a press at cursor X 500 with Left 300
            ' gives posX 200, and moving to X 650 sets Left to 450.
            mMain.Top = Cursor.Position.Y - Me.posY
            mMain.Left = Cursor.Position.X - Me.posX
        End If
        ' Runs on every move, dragging or not.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles Header.MouseDown, Me.MouseDown
        drag = True
        ' Wiring both Header and Me lets a drag start from either surface.
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub

#End Region

    Private Sub btnWhitePapers_LabelClicked() Handles btnWhitePapers.LabelClicked
        ' Without a connection the handler stops here, so no browser launch is tried.
        If GotInternet() = False Then
            doBalloon("Requires an Internet connection", 3)
            Return
        End If
        Try
            ' Starting a URL opens it with the system's default handler; any exception becomes a
            ' balloon message instead of escaping the event handler.
            System.Diagnostics.Process.Start("http://www.lanesupplier.example/white-papers-articles/")
        Catch ex As Exception
            doBalloon("Unable to open the web browser", 3)
        End Try
    End Sub

    ''' <summary>
    ''' Same check-then-launch pattern as above, differing only in the address opened.
    ''' </summary>
    Private Sub btnInsideLine_LabelClicked() Handles btnInsideLine.LabelClicked
        If GotInternet() = False Then
            doBalloon("Requires an Internet connection", 3)
            Return
        End If
        Try
            System.Diagnostics.Process.Start("http://www.lanesupplier.example/the-inside-line/")
        Catch ex As Exception
            doBalloon("Unable to open the web browser", 3)
        End Try
    End Sub

    Private Sub btnTechTips_LabelClicked() Handles btnTechTips.LabelClicked
        If GotInternet() = False Then
            doBalloon("Requires an Internet connection", 3)
            Return
        End If
        Try
            System.Diagnostics.Process.Start("http://www.lanesupplier.example/tech-tips-and-tricks/")
        Catch ex As Exception
            doBalloon("Unable to open the web browser", 3)
        End Try
    End Sub

    Private Sub btnManuals_LabelClicked() Handles btnManuals.LabelClicked
        If GotInternet() = False Then
            doBalloon("Requires an Internet connection", 3)
            Return
        End If
        Try
            ' The fragment after # asks the browser to jump to that anchor on the downloads page.
            System.Diagnostics.Process.Start("http://www.lanesupplier.example/downloads#lanemachinemanuals")
        Catch ex As Exception
            doBalloon("Unable to open the web browser", 3)
        End Try
    End Sub

    Private Sub btnMSDSsheets_LabelClicked() Handles btnMSDSsheets.LabelClicked
        If GotInternet() = False Then
            doBalloon("Requires an Internet connection", 3)
            Return
        End If
        Try
            System.Diagnostics.Process.Start("http://www.lanesupplier.example/downloads#sds")
        Catch ex As Exception
            doBalloon("Unable to open the web browser", 3)
        End Try
    End Sub

    Private Sub lblProductCatalogues_LabelClicked() Handles lblProductCatalogues.LabelClicked
        If GotInternet() = False Then
            doBalloon("Requires an Internet connection", 3)
            Return
        End If
        Try
            ' Shares the downloads page but targets a different anchor.
            System.Diagnostics.Process.Start("http://www.lanesupplier.example/downloads#productcatalogs")
        Catch ex As Exception
            doBalloon("Unable to open the web browser", 3)
        End Try
    End Sub
End Class
