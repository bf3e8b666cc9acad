<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class pCustomSkipping
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these fields WithEvents lets Handles clauses in this class bind to their events.
    ''' Assigning another instance to a field moves those handlers onto the new instance.
    ''' </summary>
    Friend WithEvents Header As Header
    Friend WithEvents pnHelp As Panel
    Friend WithEvents Tab As C1.Win.C1Command.C1DockingTab
    Friend WithEvents Help1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents btnCloseHelp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblHelp1 As Label
    Friend WithEvents Help2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp2 As Label
    Friend WithEvents Help3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp3 As Label
    Friend WithEvents lblSkipping As Label
    Friend WithEvents grdRightToLeft As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdRightToLeft_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grdLefttoRight As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdLefttoRight_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents mnuFile As ToolStripMenuItem
    Friend WithEvents mnuOpen As ToolStripMenuItem
    Friend WithEvents mnuOpenLeftToRightFile As ToolStripMenuItem
    Friend WithEvents mnuOpenRightToLeftFile As ToolStripMenuItem
    Friend WithEvents mnuSave As ToolStripMenuItem
    Friend WithEvents mnuSaveLeftToRight As ToolStripMenuItem
    Friend WithEvents mnuSaveRightToLeft As ToolStripMenuItem
    Friend WithEvents mnuDelete As ToolStripMenuItem
    Friend WithEvents mnuDeleteLeftToRight As ToolStripMenuItem
    Friend WithEvents mnuDeleteRightToLeft As ToolStripMenuItem
    Friend WithEvents mnuSend As ToolStripMenuItem
    Friend WithEvents mnuSendLeftToRight As ToolStripMenuItem
    Friend WithEvents mnuSendRightToLeft As ToolStripMenuItem
    Friend WithEvents lblNumberOfLanesInCenterValue As Label
    Friend WithEvents lblNumberOfLanesInCenter As Label
    Friend WithEvents lblEndLane As Label
    Friend WithEvents lblLaneTo2 As Label
    Friend WithEvents lblStartLane As Label
    Friend WithEvents lblLaneTo As Label
    Friend WithEvents btnPlusSkip As JalveVex.Windows.Forms.Magnetic.ShapeButton
    Friend WithEvents btnMinusSkip As JalveVex.Windows.Forms.Magnetic.ShapeButton
    Friend WithEvents lblNumberOfLanesInSkipPatternValue As Label
    Friend WithEvents lblNumberOfLanesInSkipPattern As Label
    Friend WithEvents btnPrevious As JalveVex.Windows.Forms.Magnetic.ShapeButton
    Friend WithEvents btnNext As JalveVex.Windows.Forms.Magnetic.ShapeButton
    Friend WithEvents lblStep7ValueCent As Label
    Friend WithEvents lblStep7ValueInches As Label
    Friend WithEvents lblStep7Value As Label
    Friend WithEvents lblStep7 As Label
    Friend WithEvents lblWarning As Label
    Friend WithEvents btnHelp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSkip1Lane As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSkip1Pair As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRightToLeft As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnLeftToRight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCent As Label
    Friend WithEvents lblInches As Label
    Friend WithEvents btnPlus10All As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus1All As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus10All As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus1All As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer

    ''' <summary>
    ''' Every control field above stays Nothing until it is assigned, so any setup that touches
    ''' these controls belongs after InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'The UserControl overrides Dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is disposed only when disposing is True, meaning Dispose was
        ' called rather than a finalizer. The null check covers the case where the container was
        ' never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, even when components is Nothing, so the control and
        ' its children are still released.
        MyBase.Dispose(disposing)
    End Sub
End Class
