' Designer-declared half of a DevExpress user control: it declares the view, tank, speed and menu
' controls as WithEvents fields, so handlers elsewhere in the class can bind to them with Handles
' clauses. It also holds shared state: a PLC read/write object and a pattern object whose events
' can be handled directly, a change flag, a worker thread with a message, machine and model
' records, two tank volumes and a settings row index. Three public events let the host react to
' loading and settings-grid clicks.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class pPatternDesign
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents means that assigning a new control instance moves any Handles-bound
    ''' handlers onto it.
    ''' </summary>
    Friend WithEvents btnDesignHelp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tb3D As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents BtnFront45 As System.Windows.Forms.Button
    Friend WithEvents BtnFront0 As System.Windows.Forms.Button
    Friend WithEvents BtnRight90 As System.Windows.Forms.Button
    Friend WithEvents BtnRight45 As System.Windows.Forms.Button
    Friend WithEvents BtnOverhead As System.Windows.Forms.Button
    Friend WithEvents BtnLeft45 As System.Windows.Forms.Button
    Friend WithEvents BtnLeft90 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnFBufferSpeed As System.Windows.Forms.Button
    Friend WithEvents btnRBufferSpeed As System.Windows.Forms.Button
    Friend WithEvents btnFTank As System.Windows.Forms.Button
    Friend WithEvents lblFTank As System.Windows.Forms.Label
    Friend WithEvents btnRTank As System.Windows.Forms.Button
    Friend WithEvents lblRTank As System.Windows.Forms.Label
    Friend WithEvents lblMachine As System.Windows.Forms.Label
    Friend WithEvents lblTankALabel As System.Windows.Forms.Label
    Friend WithEvents lblTankAVol As System.Windows.Forms.Label
    Friend WithEvents lblTankBLabel As System.Windows.Forms.Label
    Friend WithEvents lblTankBVol As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnEmailPattern As DevExpress.XtraEditors.LabelControl
    Friend WithEvents EditTankForAllReverseLoadsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTankForAllForwardLoadsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "  Old Script-delete asap"

    ''' <summary>
    ''' Any handler declared with Handles mSender or Handles mPattern is attached only while the
    ''' field holds an instance, and it follows reassignment.
    ''' </summary>
    Private WithEvents mSender As PatternReadWritePLCTC
    Private WithEvents mPattern As PatternMicsPerLoad

    ''' <summary>
    ''' Starts as False until code in the class sets it.
    ''' </summary>
    Private mChanged As Boolean

    ''' <summary>
    ''' Stays Nothing until a thread is assigned, so callers must check before joining or aborting
    ''' it.
    ''' </summary>
    Private mWait As System.Threading.Thread
    Private mMessage As String

    Public Event LoadCompleted As LoadCompletedEventHandler

    ''' <summary>
    ''' A class-level Dim is Private and starts at zero.
    ''' </summary>
    Dim SettingsRowIndex As Integer

    Private mMachine As MachineFunctions.Machine
    Private mModel As MachineFunctions.MachineAndModel

    ''' <summary>
    ''' Both volumes start at 0.0 until assigned.
    ''' </summary>
    Dim mTankA_Volume As Single
    Dim mTankB_Volume As Single

    ''' <summary>
    ''' LoadComplete and LoadCompleted are separate events, so a subscriber to one does not receive
    ''' the other.
    ''' </summary>
    Public Event LoadComplete As LoadCompleteEventHandler

    Public Event After_grdSettings_CellClick As After_grdSettings_CellClickEventHandler

#End Region

End Class
