''' <summary>
''' The File menu of the pattern page. It only records the choice; pPatternDesign acts on
''' FileSelection after the dialog closes. Closing without a choice leaves None.
''' </summary>
Public Class FileMenu

    Public FileSelection As Common.FileSelectionEnum = Common.FileSelectionEnum.None

    Public Sub New(ByVal PatternName As String)
        InitializeComponent()
        txtPatternName.Text = PatternName
    End Sub

    ''' <summary>
    ''' The name in the box when the dialog closed; Save and Save As put it on the pattern.
    ''' </summary>
    Public ReadOnly Property ThisPatternName() As String
        Get
            Return Trim(txtPatternName.Text)
        End Get
    End Property

    Private Sub Choose(ByVal Selection As Common.FileSelectionEnum)
        FileSelection = Selection
        Close()
    End Sub

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        Choose(Common.FileSelectionEnum.NewPattern)
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        Choose(Common.FileSelectionEnum.OpenPattern)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Choose(Common.FileSelectionEnum.SavePattern)
    End Sub

    Private Sub btnSaveAs_Click(sender As Object, e As EventArgs) Handles btnSaveAs.Click
        Choose(Common.FileSelectionEnum.SaveAsPattern)
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Choose(Common.FileSelectionEnum.DeletePattern)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Choose(Common.FileSelectionEnum.None)
    End Sub
End Class
