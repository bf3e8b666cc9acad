Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Ports
Imports DevExpress.XtraEditors
Imports C1.Win.C1Command
Imports C1.Win.C1Sizer

Public Class pPatternLibrary
    ''' <summary>
    ''' Going back reloads the oil patterns page, passing this page to the main form's loader.
    ''' </summary>
    Private Sub Header_BackRequest(sender As Object, e As EventArgs) Handles Header.BackRequest
        Call mMain.LoadPage(mMain.States.OilPatterns, Me)
    End Sub
    Private Sub CloseBox_Click(sender As System.Object, e As EventArgs) Handles Header.ExitRequest
        Call CloseBradatix()
    End Sub

    ''' <summary>
    ''' Only the Maximized state is tested, so a normal or minimized main form becomes maximized and
    ''' a maximized one returns to normal.
    ''' </summary>
    Private Sub MaxBox_Click(sender As System.Object, e As EventArgs) Handles Header.MaximizeRequest
        If mMain.WindowState = FormWindowState.Maximized Then
            mMain.WindowState = FormWindowState.Normal
        Else
            mMain.WindowState = FormWindowState.Maximized
        End If
    End Sub
    Private Sub MinBox_Click(sender As System.Object, e As EventArgs) Handles Header.MinimizeRequest
        mMain.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' This private event is raised at the end of Load, so the web service category lookup runs
    ''' only after the info text and the PDF folder are set up.
    ''' </summary>
    Private Delegate Sub LoadCompletedEventHandler()
    Private Event LoadCompleted As LoadCompletedEventHandler

    Private Sub PatternLibrary_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblInfo.Text = "Patterns are downloaded straight to Patterns folder in Bradatix" & vbCr & "They will be available in the Patterns drop down box on the designer screen." & vbCr _
            & "PDFs are downloaded to the PDF folder in Bradatix and will open after download is complete."
        ' The folder path is built by plain concatenation, so it relies on AppPath ending in a
        ' separator; the PDF download later writes into this folder.
        If Directory.Exists(Common.AppPath() & "PDF") = False Then
            Directory.CreateDirectory(Common.AppPath() & "PDF")
        End If
        RaiseEvent LoadCompleted()
    End Sub
    Private Sub PatternLibrary_LoadCompleted() Handles Me.LoadCompleted
        'get the list of categories and add to list
        Dim k As New JalmeriaWebService.KV3WSHub

        ' The display and value members are set before the data source, so the binding shows Name
        ' and reports ID. Assigning the data source can raise SelectedValueChanged, which fills
        ' the pattern list.
        CatList.DisplayMember = "Name"
        CatList.ValueMember = "ID"
        CatList.DataSource = k.PatternCategories()


        ' Both download buttons are enabled only after the category list has been bound.
        btnDownloadTxtFile.Enabled = True
        btnDownloadPDF.Enabled = True
    End Sub

    Private Sub CatList_SelectedValueChanged(sender As Object, e As EventArgs) Handles CatList.SelectedValueChanged
        Dim k As New JalmeriaWebService.KV3WSHub
        Dim c As New JalmeriaWebService.PatternCategory
        PatList.DisplayMember = "Name"
        PatList.ValueMember = "ID"
        ' SelectedValue holds the category ID. With no selection it is Nothing, and CInt turns
        ' that into 0, so patterns for ID 0 are requested.
        Dim cID As Integer = CInt(CatList.SelectedValue)
        PatList.DataSource = k.Patterns(cID)

    End Sub

    Private Sub PatList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PatList.SelectedIndexChanged
        ' SelectedItem is Nothing when the list has no selection, and the guard leaves the labels
        ' unchanged in that case.
        Dim p As JalmeriaWebService.Pattern = CType(PatList.SelectedItem, JalmeriaWebService.Pattern)
        If p Is Nothing Then Exit Sub
        lblName.Text = p.Name
        lblForwardDistanceValue.Text = p.ForwardDistance.ToString
        lblReverseDistanceValue.Text = p.ReverseDistance.ToString
        lblOilPerBoardValue.Text = p.OilPerBoard.ToString
        lblForwardOilValue.Text = p.ForwardOil.ToString
        lblReverseOilValue.Text = p.ReverseOil.ToString
        ' Only Ratio is rounded for display, so 3.456 shows as 3.46; the other values use their
        ' default ToString.
        lblRatioValue.Text = FormatNumber(p.Ratio, 2)
        lblTotalOilValue.Text = p.TotalOil.ToString
        lblNotes.Text = p.Notes
        Dim k As New JalmeriaWebService.KV3WSHub
    End Sub
    ''' <summary>
    ''' The pattern's text file is fetched into the Patterns folder and then renamed to the
    ''' pattern's display name plus .txt. If a file with that name already exists, the new download
    ''' is deleted instead, so the existing file is kept.
    ''' </summary>
    Private Sub btnDownloadTxtFile_Click() Handles btnDownloadTxtFile.LabelClicked
        Dim p As JalmeriaWebService.Pattern = CType(PatList.SelectedItem, JalmeriaWebService.Pattern)
        If p Is Nothing Then Exit Sub
        Dim fileName As String = p.BRADATIXFileName
        Dim pName As String = p.Name
        Dim uri As String = "http://www.lanepatterns.example/v3/desen/" & fileName
        Dim location As String = AppPath() & "Patterns\"

        Try
            ' Only a No answer cancels; any other result continues to the download.
            If DoQuestionBalloon("Download " & pName & " ?", "OK") = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            PBar.Visible = True
            FD.Download(uri, location)
        Catch ex As Exception
            DoBalloon(pName & " is not available from this screen." & vbCr & "ry our web site www.lanepatterns.example", 4)
            Exit Sub
        End Try
        If File.Exists(location & pName & ".txt") Then
            File.Delete(location & fileName)
        Else
            ' RenameFile takes a bare new name, not a path. For example, file ab12 for pattern
            ' House becomes House.txt in the same folder.
            My.Computer.FileSystem.RenameFile(location & fileName, pName & ".txt")
        End If
    End Sub
    Private Sub btnDownloadPDF_Click() Handles btnDownloadPDF.LabelClicked
        Dim p As JalmeriaWebService.Pattern = CType(PatList.SelectedItem, JalmeriaWebService.Pattern)
        If p Is Nothing Then Exit Sub
        Dim fileName As String = p.PDFFileName
        Dim pName As String = p.Name
        Dim uri As String = "http://www.lanepatterns.example/v3/desen/" & fileName
        Dim location As String = AppPath() & "PDF\"

        Try
            If DoQuestionBalloon("Download " & pName & " PDF ?", "OK") = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            PBar.Visible = True
            FD.Download(uri, location)
        Catch ex As Exception
            DoBalloon(pName & " is not available from this screen, try our web site www.lanepatterns.example", 4)
            Exit Sub
        End Try
        ' When a PDF with the pattern's name already exists, the user is told, the new download is
        ' deleted, and nothing is opened.
        If File.Exists(location & pName & ".pdf") Then
            MsgBox("File Already exists")
            File.Delete(location & fileName)
        Else
            My.Computer.FileSystem.RenameFile(location & fileName, pName & ".pdf")
            ' The renamed PDF is opened with the system's default handler.
            System.Diagnostics.Process.Start(location & pName & ".pdf")
        End If

    End Sub
    ''' <summary>
    ''' Both download buttons share one downloader, so its events drive the single progress bar for
    ''' either file type.
    ''' </summary>
    Private WithEvents FD As New Pantheon.Software.Networking.FileDownloader
    Private Sub FD_DownloadCompleted(sender As Object, e As Pantheon.Software.Networking.FileDownloadCompletedEventArgs) Handles FD.DownloadCompleted
        PBar.Visible = False
        Call DoBalloon("Pattern Download Complete", 3)
    End Sub

    Private Sub FD_DownloadProgressChanged(sender As Object, e As Pantheon.Software.Networking.FileDownloadProgressChangedEventArgs) Handles FD.DownloadProgressChanged
        ' The reported percentage is assigned straight to the progress bar value.
        PBar.Value = e.ProgressPercentage
    End Sub
End Class
