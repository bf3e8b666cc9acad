' Part of the pPatternDesign user control: its constructors, its Load handler, the handlers for
' the Header's back, exit, maximize and minimize requests, and its instance state. On Load it runs
' IsComma, puts mMain back to the Normal window state and then raises LoadComplete. A back request
' disposes any mSender before mMain loads the OilPatterns page.
Imports DevExpress.Utils
Imports System.IO
Imports System.ComponentModel
Imports C1.C1Sizer
Imports DevExpress.XtraSplashScreen
Partial Public Class pPatternDesign
    Inherits DevExpress.XtraEditors.XtraUserControl

    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents Lane3D As C1.Win.C1Chart3D.C1Chart3D

   ''' <summary>
   ''' ShowDialog blocks until WaitForm1 closes, and the Using block disposes the form afterwards.
   ''' </summary>
   Private Sub DoWait()
      Using wi As WaitForm1 = New WaitForm1()
         wi.ShowDialog()
      End Using
   End Sub
   ''' <summary>
   ''' Stores Path in mPatternPath only after InitializeComponent has built the designer controls.
   ''' </summary>
   Sub New(ByVal Path As String)
      MyBase.New()
      ' This call is required by the Windows Form Designer.
      InitializeComponent()
      mPatternPath = Path
      ' Add any initialization after the InitializeComponent() call.
   End Sub
   Sub New()
      MyBase.New()
      ' This call is required by the Windows Form Designer.
      InitializeComponent()
      ' Runs any pending window messages on the UI thread before the constructor returns.
      Application.DoEvents() 'process the pattern loaded messages
      ' Add any initialization after the InitializeComponent() call.
   End Sub
   Private mSlot As Integer = 1
   ''' <summary>
   ''' Patterns has indices 0 to 1499, so it holds 1500 strings, because VB array bounds are upper
   ''' bounds.
   ''' </summary>
   Dim Patterns(1499) As String, index As Integer = 0
   ''' <summary>
   ''' LoadComplete is raised last, so its handlers run after IsComma and the window-state change.
   ''' </summary>
   Private Sub pPatternDesign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
      IsComma()
      mMain.WindowState = FormWindowState.Normal
      RaiseEvent LoadComplete()
   End Sub
    Private Sub Header_BackRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles Header.BackRequest
        ' The null check and the reset to Nothing keep a second back request from disposing
        ' mSender twice.
        If Not IsNothing(mSender) Then
            mSender.Dispose()
            mSender = Nothing
        End If
        mMain.LoadPage(mMain.States.OilPatterns, Me)
    End Sub
   Private Sub CloseBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.ExitRequest
      CloseBradatix()
   End Sub
   ''' <summary>
   ''' The MaximizeRequest is handled but does nothing.
   ''' </summary>
   Private Sub MaxBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.MaximizeRequest
   End Sub
   Private Sub MinBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Header.MinimizeRequest
      mMain.WindowState = FormWindowState.Minimized
   End Sub
   Private mReloadPattern As System.Windows.Forms.MethodInvoker = AddressOf ReloadPattern
   Private mEnableGrid As System.Windows.Forms.MethodInvoker = AddressOf EnableDisableGridSettings
   Private EditDropBrush As Boolean = False
   Private mIsLoading As Boolean = False
   Private mPatternPath As String = ""
   Private msg As String = ""
   Private OpenNextPattern As Boolean = False
   ''' <summary>
   ''' Both Booleans are copied from My.Settings when the instance is created, so later settings
   ''' changes do not reach this instance.
   ''' </summary>
   Private CleanerUpgrade As Boolean = My.Settings.CleanerUpgrade
   Private VariableBuff As Boolean = My.Settings.VariableBuff
   ''' <summary>
   ''' Units is 41 by 60 Singles, with indices 0 to 40 and 0 to 59.
   ''' </summary>
   Private Units(40, 59) As Single
   Dim LoadLastPattern As deloadLastPattern = AddressOf LoadPatternOnFormOpen
   Public LoadInitialSettings As delLoadIntialSettings = AddressOf SetInitialSettings
   Dim grdRow As Integer = 0
   Dim IsBothTanks As Boolean = False
End Class
