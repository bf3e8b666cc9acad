' Shows the files of one folder that have a given extension and lets the user pick one. Loading
' the form fills the list. Open stores the full path of the selected row in FilePath and closes
' the form, while Cancel clears FilePath and closes it. The caller reads FilePath after the form
' closes, and an empty string means nothing was chosen.
Imports System.IO
Imports DevExpress.XtraEditors

Public Class PatternList
    ''' <summary>
    ''' Holds full paths in the same order as the list rows, so a row's SelectedIndex finds its
    ''' path; there is room for 500 entries.
    ''' </summary>
    Private Patterns(499) As String
    Private index As Integer = 0
    Private mFilePath As String = ""
    Private mFolderPath As String = ""
    Private mExtension As String = ""

    Public Sub New(FolderPath As String, extension As String)

        ' This call is required by the designer.
        InitializeComponent()
        mFolderPath = FolderPath
        mExtension = extension
    End Sub
    Public Property FilePath() As String
        Get
            Return mFilePath
        End Get
        Set(ByVal value As String)
            mFilePath = value
        End Set
    End Property
    Private Sub PatternList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ListPatterns(mExtension)
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        ' With no row selected, Open does nothing and the form stays open.
        If lstPatterns.SelectedIndex = -1 Then
        Else
            mFilePath = Patterns(lstPatterns.SelectedIndex)
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        mFilePath = ""
        Me.Close()
    End Sub

    Private Sub ListPatterns(extension As String)

        lstPatterns.Items.Clear()
        Try
            Dim dirs() As String = Directory.GetFiles(mFolderPath)
            For Each dir As String In dirs
                ' The path is stored before the extension test, and index moves on only for a
                ' match, so a skipped file is overwritten by the next one and paths stay lined up
                ' with rows.
                Patterns(index) = dir
                Dim lastIndexSlash As Integer = dir.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1
                ' The extension is the text after the last dot, compared without the dot and
                ' case-sensitively; for C:\p\a.pat with "pat", the row shows a.pat.
                Dim lastIndexDOT As Integer = dir.LastIndexOf(".") + 1
                Dim fileExtension As String = dir.Substring(lastIndexDOT)
                If fileExtension = extension Then
                    Dim fileName As String = dir.Substring(lastIndexSlash)
                    lstPatterns.Items.Add(fileName)
                    index += 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub OKCancelButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnOpen.MouseEnter, btnCancel.MouseEnter
        Dim lbl As LabelControl = sender
        lbl.Font = HoverFont(lbl.Font.FontFamily, 20)
    End Sub

    Private Sub OKCabcelButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnOpen.MouseLeave, btnCancel.MouseLeave
        Dim lbl As LabelControl = sender
        lbl.Font = HoverFont(lbl.Font.FontFamily, 16)
    End Sub
End Class
