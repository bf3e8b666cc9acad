Imports System.ComponentModel
Imports ClassReadComPorts
Imports MachineFunctions
Imports FarPoint.Win.Spread
Imports System.Xml.Serialization
Imports C1.Win.C1Command

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class pStandardSkipping
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class bind to these controls' events through Handles
    ''' clauses, and assigning a new instance to a field moves those bindings to it.
    ''' </summary>
    Friend WithEvents Header As Header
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
    Friend WithEvents mnuRead As ToolStripMenuItem
    Friend WithEvents mnuReadLeftToRight As ToolStripMenuItem
    Friend WithEvents mnuReadRightToLeft As ToolStripMenuItem
    Friend WithEvents mnuSend As ToolStripMenuItem
    Friend WithEvents mnuSendLeftToRight As ToolStripMenuItem
    Friend WithEvents mnuSendRightToLeft As ToolStripMenuItem
    Friend WithEvents lblEndLane As Label
    Friend WithEvents lblLaneTo2 As Label
    Friend WithEvents lblStartLane As Label
    Friend WithEvents lblLaneTo As Label
    Friend WithEvents lblStep8ValueCent As Label
    Friend WithEvents lblStep7ValueCent As Label
    Friend WithEvents lblStep2ValueCent As Label
    Friend WithEvents lblStep1ValueCent As Label
    Friend WithEvents lblStep8ValueInches As Label
    Friend WithEvents lblStep7ValueInches As Label
    Friend WithEvents lblStep2ValueInches As Label
    Friend WithEvents lblStep1ValueInches As Label
    Friend WithEvents lblStep8Value As Label
    Friend WithEvents lblStep8 As Label
    Friend WithEvents lblStep7Value As Label
    Friend WithEvents lblStep7 As Label
    Friend WithEvents lblStep2Value As Label
    Friend WithEvents lblStep2 As Label
    Friend WithEvents lblStep1Value As Label
    Friend WithEvents lblStep1 As Label
    Friend WithEvents btnPrevious As JalveVex.Windows.Forms.Magnetic.ShapeButton
    Friend WithEvents btnNext As JalveVex.Windows.Forms.Magnetic.ShapeButton
    Friend WithEvents btnPlus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPlus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnMinus1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnLeftToRight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRightToLeft As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnHelp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnHelp As Panel
    Friend WithEvents btnCloseHelp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnHelpNext As JalveVex.Windows.Forms.Magnetic.Shape3DButton
    Friend WithEvents btnHelpBack As JalveVex.Windows.Forms.Magnetic.Shape3DButton
    Friend WithEvents Tab As C1.Win.C1Command.C1DockingTab
    Friend WithEvents Help1 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp1 As Label
    Friend WithEvents Help2 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp2 As Label
    Friend WithEvents Help3 As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents lblHelp3 As Label
    ''' <summary>
    ''' Each FpSpread grid is paired with the SheetView that holds its cells, with one grid and
    ''' sheet pair for each direction.
    ''' </summary>
    Friend WithEvents grdRightToLeft As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdRightToLeft_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grdLeftToRight As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grdLeftToRight_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblInches As Label
    Friend WithEvents lblCent As Label
    ''' <summary>
    ''' These are CheckBox controls, so each one is ticked independently of the others.
    ''' </summary>
    Friend WithEvents rdAllStep1 As CheckBox
    Friend WithEvents rdAllStep2 As CheckBox
    Friend WithEvents rdAllStep8 As CheckBox
    Friend WithEvents rdCappings As CheckBox
    Friend WithEvents rdAllRails As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer

    ''' <summary>
    ''' Class-level Dim fields are Private; this flag starts False for every new instance.
    ''' </summary>
    Dim btnMinus10Clicked As Boolean = False

    ''' <summary>
    ''' RaiseEvent on these events does nothing when no handler is attached, so listeners must
    ''' subscribe before the matching work finishes or they miss it.
    ''' </summary>
    Public Event LoadCompleted As LoadCompletedEventHandler
    Public Event ReadDone As ReadDoneEventHandler
    Public Event WriteDone As WriteDoneEventHandler

    'Values for automatic writing
    Private dsLeftToRight As New DataSet
    ''' <summary>
    ''' Both DataSets are created empty together with the control, one for each direction, and live
    ''' as long as the control does.
    ''' </summary>
    Private dsRightToLeft As New DataSet

    ''' <summary>
    ''' Field initializers run before the constructor body, so the Lanes setting is read and
    ''' converted once, when the control is created. CInt throws if the stored value cannot become
    ''' an Integer, which would make creation fail. A fractional value is rounded to the nearest
    ''' even number, so 12.5 gives 12.
    ''' </summary>
    Dim Lanes As Integer = CInt(My.Settings.Lanes)
    ''' <summary>
    ''' A VB array bound is the upper index, so GridProperty holds 201 slots, 0 through 200; arrCnt
    ''' starts at 0.
    ''' </summary>
    Dim GridProperty(200) As String
    Dim arrCnt As Integer = 0

    'BeginnVariablen #Read
    Dim Step1(89) As String

    '-------------
    Dim Step2(89) As String
    '-------------

    Dim Step7(89) As String
    ''' <summary>
    ''' Each step array has upper bound 89, giving 90 string slots indexed 0 to 89, all Nothing
    ''' until filled.
    ''' </summary>
    Dim Step8(89) As String
    Private Write_RightToLeft As Boolean = False

    '---Variables for moving the form by dragging a header---
    Dim mMachine As Machine
    ''' <summary>
    ''' Neither field is given an instance here, so both are Nothing until assigned, and any member
    ''' access before that throws NullReferenceException.
    ''' </summary>
    Dim mModel As MachineAndModel
    ''' <summary>
    ''' posX, posY and drag start at 0, 0 and False.
    ''' </summary>
    Dim posX As Integer
    Dim posY As Integer
    Dim drag As Boolean
    '----------------------------------------------------

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are disposed only when disposing is True, meaning an explicit Dispose
        ' call rather than finalization. The Nothing check covers a control whose container was
        ' never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs last, so the control's own resources are released after its component
        ' list.
        MyBase.Dispose(disposing)
    End Sub
End Class
