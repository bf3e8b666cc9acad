''' <summary>
''' Asks for a base name and builds an XML file name from it, which the caller reads through
''' FileName once the form closes. The constructor flags pick the suffix: _LR or _RL by direction,
''' with _PLC replacing either. Cancel leaves FileName empty so the caller can tell that no name was
''' chosen.
''' </summary>
Public Class SaveBox
    Private mFileName As String = ""
    Private mIsLeftToRight As Boolean = False
    Private mIsPlcData As Boolean = False

    Public Sub New(IsLeftToRight As Boolean, IsPLCData As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mIsLeftToRight = IsLeftToRight
        mIsPlcData = IsPLCData
    End Sub

    Public Property FileName() As String
        Get
            Return mFileName
        End Get
        Set(ByVal value As String)
            mFileName = value
        End Set
    End Property

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim CName As String = Trim(txtFileName.Text)
        If CName <> "" Then
            ' Strips \, /, . and * from the name, so " Run 1.v2 " becomes "Run 1v2" and, when left
            ' to right, "Run 1v2_LR.xml".
            CName = CName.Replace("\", "")
            CName = CName.Replace("/", "")
            CName = CName.Replace(".", "")
            CName = CName.Replace("*", "")
            If mIsLeftToRight = True Then
                FileName = CName + "_LR.xml"
            Else
                FileName = CName + "_RL.xml"
            End If

            ' Overwrites the direction name, so a PLC file never carries _LR or _RL.
            If mIsPlcData = True Then
                FileName = CName + "_PLC.xml"
            End If

            Me.Close()
        Else
            ' Blank input keeps the dialog open and leaves FileName unchanged.
            Return
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        FileName = ""
        Me.Close()
    End Sub

    'Font Size Changing Event
    Private Sub OKCancelButtons_MouseEnter(sender As Object, e As EventArgs) Handles btnOK.MouseEnter, btnCancel.MouseEnter
        Dim txt As DevExpress.XtraEditors.LabelControl
        txt = CType(sender, DevExpress.XtraEditors.LabelControl)
        ' CType expects the sender to be a LabelControl; the font grows to 20 on hover and goes
        ' back to 16 on leave.
        txt.Font = HoverFont(txt.Font.FontFamily, 20)
    End Sub
    Private Sub OKCabcelButtons_MouseLeave(sender As Object, e As EventArgs) Handles btnOK.MouseLeave, btnCancel.MouseLeave
        Dim txt As DevExpress.XtraEditors.LabelControl
        txt = CType(sender, DevExpress.XtraEditors.LabelControl)
        txt.Font = HoverFont(txt.Font.FontFamily, 16)
    End Sub
End Class
