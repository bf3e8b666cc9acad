' Hosts a set of full-size pages in one form and swaps between them by state. In LoadPage, each
' handled value of States maps to one of two kinds of page. Some pages are kept for the life of
' the form through a lazily built property; the rest are constructed new for that visit. LoadPage
' empties the form's controls, adds the chosen page docked to fill, and remembers a freshly built
' page so the next switch can dispose it, while IsCachedPage tells the two kinds apart. The State
' property calls LoadPage only when its value changes, and the Load handler forces an en-US
' culture on the UI thread before the start page is shown.
Imports System.Globalization
Imports MachineFunctions

''' <summary>
''' After the first LoadPage call, the form's control collection holds just the current page,
''' because Clear also removes anything InitializeComponent placed on the form.
''' </summary>
Public Class mMain
    ''' <summary>
    ''' Filled from the MT application setting in mMain_Load after LoadPage has built the start
    ''' page, so it is still Nothing while that page is first constructed.
    ''' </summary>
    Private mModel As MachineAndModel

#Region " mMain Control"

    ''' <summary>
    ''' None is 0, the default value of state_Renamed, and passing it to LoadPage ends the whole
    ''' program through End. The other members count up from 1 in declaration order.
    ''' </summary>
    Public Enum States
        None = 0
        StartPage
        BradatixSettings
        PatternDesigner
        OilPatterns
        Settings
        SevenDayPlanner
        PatternLibrary
        DownloadHistory
        PatternGlobalSettings
        WalkSettings
        StandardSkipping
        CustomSkipping
        GlobalLaneToLaneAdjustments
        HistoryMonitor
        MachineErrors
        OilValveTime
        BatteryUsage
        RunTimeHistory
        LanesMilesHours
        OperatingHistory
        Library
        Tools
        DataMemories
        ''' <summary>
        ''' Reports has no Case in LoadPage, so asking for it leaves page Nothing and the form keeps
        ''' showing whatever it had.
        ''' </summary>
        Reports
        MachineAdjustments
        VoltageCalibration
        MotorSpeeds
        AdvancedLaneToLane
        MachineSetup
        ChangePasswords
        MoonWalk
        PLCData
        ReadWriteAllPatterns
        ProductCalculator
        Settings_Report

    End Enum

    ''' <summary>
    ''' Starts at None and is changed only by the State setter. mMain_Load calls LoadPage directly,
    ''' so after startup this still reads None while the start page is on screen.
    ''' </summary>
    Private state_Renamed As States

    ' The page on screen when LoadPage built it fresh for that visit; otherwise Nothing.
    Private freshPage_Renamed As Control

    ''' <summary>
    ''' Backing fields for the lazy page properties below. Each stays Nothing until its property is
    ''' first read and then holds one instance for the form's lifetime. LoadPage reaches only the
    ''' fourteen fields tested in IsCachedPage through their properties; for the other states it
    ''' builds separate instances.
    ''' </summary>
    Private myStartForm_Renamed As pMain
    Private myOilPatterns_Renamed As pOilPatterns
    Private myPatternDesign_Renamed As pPatternDesign
    Private myBradatixSettings_Renamed As pBradatixSettings
    Private mySettings_Renamed As pSettings
    Private my7DayPlanner_Renamed As p7DayPlanner
    Private myPatternLibrary_Renamed As pPatternLibrary
    Private myDownloadHistory_Renamed As pDownloadHistory
    Private myPatternGlobalSettings_Renamed As pPatternGlobalSettings
    Private myWalkSettings_Renamed As pWalkSettings
    Private myStandardSkipping_Renamed As pStandardSkipping
    Private myCustomSkipping_Renamed As pCustomSkipping
    Private myGlobalLaneToLaneAdjustments_Renamed As pGlobalLaneToLaneAdjustments
    Private myHistoryMonitor_Renamed As pHistoryMonitor
    Private myMachineErrors_Renamed As pMachineErrors
    Private myOilValveTime_Renamed As pOilValveTime
    Private myBatteryUsage_Renamed As pBatteryUsage
    Private myRunTimeHistory_Renamed As pRuntimeHistory
    Private myLanesMilesHours_Renamed As pLanesMilesHours
    Private myOperatingHistory_Renamed As pOperatingHistory
    Private myLibrary_Renamed As pLibrary
    Private myTools_Renamed As pTools
    Private myDataMemories_Renamed As pDataMemories
    Private myMachineAdjustments_Renamed As pMachineAdjustments
    ''' <summary>
    ''' WithEvents lets methods bind to these fields' events with Handles clauses, and assigning a
    ''' new instance rebinds them. For VoltageCalibration, MotorSpeeds, AdvancedLaneToLane,
    ''' MachineSetup, ChangePasswords, MoonWalk and ReadWriteAllPatterns, LoadPage shows a new
    ''' instance that is not stored in these fields. For PLCData, ProductCalculator and
    ''' Settings_Report, the page shown is the field's own instance.
    ''' </summary>
    Private WithEvents myVoltageCalibration_Renamed As pVoltageCalibration
    Private WithEvents myMotorSpeeds_Renamed As pMotorSpeeds
    Private WithEvents myAdvancedLaneToLane_Renamed As pAdvancedLaneToLane
    Private WithEvents myMachineSetup_Renamed As pMachineSetup
    Private WithEvents myChangePasswords_Renamed As pChangePasswords
    Private WithEvents myMoonWalk_Renamed As pMoonWalk
    Private WithEvents myPLCData_Renamed As PLCData
    Private WithEvents myReadWriteAllPatterns_Renamed As pReadWriteAllPatterns2
    Private WithEvents myProductCalculator_Renamed As pProductCalculator
    Private WithEvents mySettings_Report_Renamed As pSettings_Report

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Switches only the current thread's CurrentCulture, which governs number and date formatting
    ''' and parsing, and leaves CurrentUICulture and other threads untouched. For example, under
    ''' de-DE the value 1.5 formats as "1,5"; after the switch it formats as "1.5", and "1,5" no
    ''' longer parses as one and a half.
    ''' </summary>
    Private Sub IsComma()
        If CultureInfo.CurrentCulture.Name <> "en-US" Then
            Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        End If
    End Sub

    ''' <summary>
    ''' Order matters here. The culture switch runs before any page is built, so pages created on
    ''' this thread format and parse with en-US. The 150 ms Sleep blocks the UI thread before the
    ''' first page appears, and mModel is read only after the start page exists.
    ''' </summary>
    Private Sub mMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IsComma()
        Threading.Thread.Sleep(150)
        LoadPage(States.StartPage, Me)
        mModel = My.Settings.MT

    End Sub

    ''' <summary>
    ''' Setting the value it already holds does nothing, so re-selecting the current page does not
    ''' rebuild it. Since the field starts at None and startup bypasses this setter, a first
    ''' assignment of StartPage still calls LoadPage, while a first assignment of None does nothing.
    ''' Any later change to None reaches LoadPage's None case and ends the program.
    ''' </summary>
    Private Property State() As States
        Get
            Return state_Renamed
        End Get

        Set(ByVal value As States)
            If state_Renamed <> value Then
                state_Renamed = value
                LoadPage(state_Renamed, Me)
            End If
        End Set

    End Property

    ''' <summary>
    ''' Built once on first read and docked to fill the form. AlwaysRunMe runs on every read,
    ''' including the first, so it repeats each time LoadPage shows the start page.
    ''' </summary>
    Public ReadOnly Property MyStartForm() As pMain
        Get
            If myStartForm_Renamed Is Nothing Then
                myStartForm_Renamed = New pMain()
                myStartForm_Renamed.Dock = DockStyle.Fill
            End If
            myStartForm_Renamed.AlwaysRunMe()
            Return myStartForm_Renamed
        End Get
    End Property
    ''' <summary>
    ''' No per-read call here, so a later visit shows this page exactly as it was left.
    ''' </summary>
    Public ReadOnly Property MyOilPatterns() As pOilPatterns
        Get
            If myOilPatterns_Renamed Is Nothing Then
                myOilPatterns_Renamed = New pOilPatterns()
                myOilPatterns_Renamed.Dock = DockStyle.Fill
            End If
            Return myOilPatterns_Renamed
        End Get
    End Property
    ''' <summary>
    ''' LoadPage's PatternDesigner case constructs its own pPatternDesign and does not read this
    ''' property, so AlwaysRuneMe here runs only when other code reads it.
    ''' </summary>
    Public ReadOnly Property MyPatternDesign() As pPatternDesign
        Get
            If myPatternDesign_Renamed Is Nothing Then
                myPatternDesign_Renamed = New pPatternDesign()
                myPatternDesign_Renamed.Dock = DockStyle.Fill
            End If
            myPatternDesign_Renamed.AlwaysRuneMe()
            Return myPatternDesign_Renamed
        End Get
    End Property
    ''' <summary>
    ''' Same shape as MyStartForm: built lazily, then AlwaysRunMe on each read, and LoadPage reads
    ''' it for BradatixSettings.
    ''' </summary>
    Public ReadOnly Property MyBradatixSettings() As pBradatixSettings
        Get
            If myBradatixSettings_Renamed Is Nothing Then
                myBradatixSettings_Renamed = New pBradatixSettings()
                myBradatixSettings_Renamed.Dock = DockStyle.Fill
            End If
            myBradatixSettings_Renamed.AlwaysRunMe()
            Return myBradatixSettings_Renamed
        End Get
    End Property
    ''' <summary>
    ''' LoadPage reads this for Settings, so AlwaysRunMe runs on every visit to that state while the
    ''' page instance stays the same.
    ''' </summary>
    Public ReadOnly Property MySettings() As pSettings
        Get
            If mySettings_Renamed Is Nothing Then
                mySettings_Renamed = New pSettings()
                mySettings_Renamed.Dock = DockStyle.Fill
            End If
            mySettings_Renamed.AlwaysRunMe()
            Return mySettings_Renamed
        End Get
    End Property
    ''' <summary>
    ''' LoadPage's SevenDayPlanner case shows a new p7DayPlanner2 instead, so this cached
    ''' p7DayPlanner is not the page that state displays.
    ''' </summary>
    Public ReadOnly Property My7DayPlanner() As p7DayPlanner
        Get
            If my7DayPlanner_Renamed Is Nothing Then
                my7DayPlanner_Renamed = New p7DayPlanner()
                my7DayPlanner_Renamed.Dock = DockStyle.Fill
            End If
            Return my7DayPlanner_Renamed
        End Get
    End Property
    ''' <summary>
    ''' Read by LoadPage for PatternLibrary; the instance and its contents persist across visits.
    ''' </summary>
    Public ReadOnly Property myPatternLibrary() As pPatternLibrary
        Get
            If myPatternLibrary_Renamed Is Nothing Then
                myPatternLibrary_Renamed = New pPatternLibrary()
                myPatternLibrary_Renamed.Dock = DockStyle.Fill
            End If
            Return myPatternLibrary_Renamed
        End Get
    End Property
    ''' <summary>
    ''' Read by LoadPage for DownloadHistory, so AlwaysRunMe runs each time that state is shown.
    ''' </summary>
    Public ReadOnly Property myDownloadHistory() As pDownloadHistory
        Get
            If myDownloadHistory_Renamed Is Nothing Then
                myDownloadHistory_Renamed = New pDownloadHistory()
                myDownloadHistory_Renamed.Dock = DockStyle.Fill
            End If
            myDownloadHistory_Renamed.AlwaysRunMe()
            Return myDownloadHistory_Renamed
        End Get
    End Property
    ''' <summary>
    ''' LoadPage builds a new pPatternGlobalSettings for its state, so this cached instance and its
    ''' AlwaysRunMe call are separate from the page that state shows.
    ''' </summary>
    Public ReadOnly Property myPatternGlobalSettings() As pPatternGlobalSettings
        Get
            If myPatternGlobalSettings_Renamed Is Nothing Then
                myPatternGlobalSettings_Renamed = New pPatternGlobalSettings()
                myPatternGlobalSettings_Renamed.Dock = DockStyle.Fill
            End If
            myPatternGlobalSettings_Renamed.AlwaysRunMe()
            Return myPatternGlobalSettings_Renamed
        End Get
    End Property
    Public ReadOnly Property myWalkSettings() As pWalkSettings
        Get
            If myWalkSettings_Renamed Is Nothing Then
                myWalkSettings_Renamed = New pWalkSettings()
                myWalkSettings_Renamed.Dock = DockStyle.Fill
            End If
            Return myWalkSettings_Renamed
        End Get
    End Property
    ''' <summary>
    ''' StandardSkipping, CustomSkipping and GlobalLaneToLaneAdjustments are all built fresh in
    ''' LoadPage, so these three cached instances are never the pages those states show.
    ''' </summary>
    Public ReadOnly Property myStandardSkipping() As pStandardSkipping
        Get
            If myStandardSkipping_Renamed Is Nothing Then
                myStandardSkipping_Renamed = New pStandardSkipping()
                myStandardSkipping_Renamed.Dock = DockStyle.Fill
            End If
            Return myStandardSkipping_Renamed
        End Get
    End Property
    Public ReadOnly Property myCustomSkipping() As pCustomSkipping
        Get
            If myCustomSkipping_Renamed Is Nothing Then
                myCustomSkipping_Renamed = New pCustomSkipping()
                myCustomSkipping_Renamed.Dock = DockStyle.Fill
            End If
            Return myCustomSkipping_Renamed
        End Get
    End Property
    Public ReadOnly Property myGlobalLaneToLaneAdjustments() As pGlobalLaneToLaneAdjustments
        Get
            If myGlobalLaneToLaneAdjustments_Renamed Is Nothing Then
                myGlobalLaneToLaneAdjustments_Renamed = New pGlobalLaneToLaneAdjustments()
                myGlobalLaneToLaneAdjustments_Renamed.Dock = DockStyle.Fill
            End If
            Return myGlobalLaneToLaneAdjustments_Renamed
        End Get
    End Property
    ''' <summary>
    ''' Read by LoadPage for HistoryMonitor and kept between visits.
    ''' </summary>
    Public ReadOnly Property myHistoryMonitor() As pHistoryMonitor
        Get
            If myHistoryMonitor_Renamed Is Nothing Then
                myHistoryMonitor_Renamed = New pHistoryMonitor()
                myHistoryMonitor_Renamed.Dock = DockStyle.Fill
            End If
            Return myHistoryMonitor_Renamed
        End Get
    End Property
    ''' <summary>
    ''' LoadPage's MachineErrors case constructs a new pMachineErrors without calling AlwaysRunMe,
    ''' so this property and its call apply only to the cached instance.
    ''' </summary>
    Public ReadOnly Property myMachineErrors() As pMachineErrors
        Get
            If myMachineErrors_Renamed Is Nothing Then
                myMachineErrors_Renamed = New pMachineErrors()
                myMachineErrors_Renamed.Dock = DockStyle.Fill
            End If
            myMachineErrors_Renamed.AlwaysRunMe()
            Return myMachineErrors_Renamed
        End Get
    End Property
    Public ReadOnly Property myOilValveTime() As pOilValveTime
        Get
            If myOilValveTime_Renamed Is Nothing Then
                myOilValveTime_Renamed = New pOilValveTime()
                myOilValveTime_Renamed.Dock = DockStyle.Fill
            End If
            Return myOilValveTime_Renamed
        End Get
    End Property
    Public ReadOnly Property myBatteryUsage() As pBatteryUsage
        Get
            If myBatteryUsage_Renamed Is Nothing Then
                myBatteryUsage_Renamed = New pBatteryUsage()
                myBatteryUsage_Renamed.Dock = DockStyle.Fill
            End If
            Return myBatteryUsage_Renamed
        End Get
    End Property
    Public ReadOnly Property myRunTimeHistory() As pRuntimeHistory
        Get
            If myRunTimeHistory_Renamed Is Nothing Then
                myRunTimeHistory_Renamed = New pRuntimeHistory()
                myRunTimeHistory_Renamed.Dock = DockStyle.Fill
            End If
            Return myRunTimeHistory_Renamed
        End Get
    End Property
    ''' <summary>
    ''' The same holds for LanesMilesHours: LoadPage shows a new instance, and the AlwaysRunMe call
    ''' here affects only this one.
    ''' </summary>
    Public ReadOnly Property myLanesMilesHours() As pLanesMilesHours
        Get
            If myLanesMilesHours_Renamed Is Nothing Then
                myLanesMilesHours_Renamed = New pLanesMilesHours()
                myLanesMilesHours_Renamed.Dock = DockStyle.Fill
            End If
            myLanesMilesHours_Renamed.AlwaysRunMe()
            Return myLanesMilesHours_Renamed
        End Get
    End Property
    Public ReadOnly Property myOperatingHistory() As pOperatingHistory
        Get
            If myOperatingHistory_Renamed Is Nothing Then
                myOperatingHistory_Renamed = New pOperatingHistory()
                myOperatingHistory_Renamed.Dock = DockStyle.Fill
            End If
            Return myOperatingHistory_Renamed
        End Get
    End Property
    Public ReadOnly Property myLibrary() As pLibrary
        Get
            If myLibrary_Renamed Is Nothing Then
                myLibrary_Renamed = New pLibrary()
                myLibrary_Renamed.Dock = DockStyle.Fill
            End If
            Return myLibrary_Renamed
        End Get
    End Property
    Public ReadOnly Property myTools() As pTools
        Get
            If myTools_Renamed Is Nothing Then
                myTools_Renamed = New pTools()
                myTools_Renamed.Dock = DockStyle.Fill
            End If
            Return myTools_Renamed
        End Get
    End Property
    Public ReadOnly Property myDataMemories() As pDataMemories
        Get
            If myDataMemories_Renamed Is Nothing Then
                myDataMemories_Renamed = New pDataMemories()
                myDataMemories_Renamed.Dock = DockStyle.Fill
            End If
            Return myDataMemories_Renamed
        End Get
    End Property
    ''' <summary>
    ''' Read by LoadPage for MachineAdjustments, so the same instance returns on each visit with
    ''' AlwaysRunMe run first.
    ''' </summary>
    Public ReadOnly Property myMachineAdjustments() As pMachineAdjustments
        Get
            If myMachineAdjustments_Renamed Is Nothing Then
                myMachineAdjustments_Renamed = New pMachineAdjustments()
                myMachineAdjustments_Renamed.Dock = DockStyle.Fill
            End If
            myMachineAdjustments_Renamed.AlwaysRunMe()
            Return myMachineAdjustments_Renamed
        End Get
    End Property
    ''' <summary>
    ''' VoltageCalibration, MotorSpeeds and AdvancedLaneToLane are each shown by LoadPage as new
    ''' instances, so these cached objects and their AlwaysRunMe calls are reached only through
    ''' these properties.
    ''' </summary>
    Public ReadOnly Property myVoltageCalibration() As pVoltageCalibration
        Get
            If myVoltageCalibration_Renamed Is Nothing Then
                myVoltageCalibration_Renamed = New pVoltageCalibration()
                myVoltageCalibration_Renamed.Dock = DockStyle.Fill
            End If
            myVoltageCalibration_Renamed.AlwaysRunMe()
            Return myVoltageCalibration_Renamed
        End Get
    End Property
    Public ReadOnly Property myMotorSpeeds() As pMotorSpeeds
        Get
            If myMotorSpeeds_Renamed Is Nothing Then
                myMotorSpeeds_Renamed = New pMotorSpeeds()
                myMotorSpeeds_Renamed.Dock = DockStyle.Fill
            End If
            myMotorSpeeds_Renamed.AlwaysRunMe()
            Return myMotorSpeeds_Renamed
        End Get
    End Property
    Public ReadOnly Property myAdvancedLaneToLane() As pAdvancedLaneToLane
        Get
            If myAdvancedLaneToLane_Renamed Is Nothing Then
                myAdvancedLaneToLane_Renamed = New pAdvancedLaneToLane()
                myAdvancedLaneToLane_Renamed.Dock = DockStyle.Fill
            End If
            myAdvancedLaneToLane_Renamed.AlwaysRunMe()
            Return myAdvancedLaneToLane_Renamed
        End Get
    End Property
    Public ReadOnly Property myMachineSetup() As pMachineSetup
        Get
            If myMachineSetup_Renamed Is Nothing Then
                myMachineSetup_Renamed = New pMachineSetup()
                myMachineSetup_Renamed.Dock = DockStyle.Fill
            End If
            Return myMachineSetup_Renamed
        End Get
    End Property
    Public ReadOnly Property myChangePasswords() As pChangePasswords
        Get
            If myChangePasswords_Renamed Is Nothing Then
                myChangePasswords_Renamed = New pChangePasswords()
                myChangePasswords_Renamed.Dock = DockStyle.Fill
            End If
            Return myChangePasswords_Renamed
        End Get
    End Property
    Public ReadOnly Property myMoonWalk() As pMoonWalk
        Get
            If myMoonWalk_Renamed Is Nothing Then
                myMoonWalk_Renamed = New pMoonWalk()
                myMoonWalk_Renamed.Dock = DockStyle.Fill
            End If
            Return myMoonWalk_Renamed
        End Get
    End Property
    ''' <summary>
    ''' Read by LoadPage for PLCData, so the WithEvents field and the page on screen are the same
    ''' object.
    ''' </summary>
    Public ReadOnly Property myPLCData() As PLCData
        Get
            If myPLCData_Renamed Is Nothing Then
                myPLCData_Renamed = New PLCData
                myPLCData_Renamed.Dock = DockStyle.Fill
            End If
            Return myPLCData_Renamed
        End Get
    End Property
    ''' <summary>
    ''' LoadPage builds its own pReadWriteAllPatterns2 for this state instead of reading this
    ''' property.
    ''' </summary>
    Public ReadOnly Property myReadWriteAllPatterns() As pReadWriteAllPatterns2
        Get
            If myReadWriteAllPatterns_Renamed Is Nothing Then
                myReadWriteAllPatterns_Renamed = New pReadWriteAllPatterns2
                myReadWriteAllPatterns_Renamed.Dock = DockStyle.Fill
            End If
            Return myReadWriteAllPatterns_Renamed
        End Get
    End Property
    Public ReadOnly Property myProductCalculator() As pProductCalculator
        Get
            If myProductCalculator_Renamed Is Nothing Then
                myProductCalculator_Renamed = New pProductCalculator
                myProductCalculator_Renamed.Dock = DockStyle.Fill
            End If
            Return myProductCalculator_Renamed
        End Get
    End Property
    ''' <summary>
    ''' Read by LoadPage for Settings_Report; AlwaysRunMe runs on each visit, and the WithEvents
    ''' field is the page shown.
    ''' </summary>
    Public ReadOnly Property mySettings_Report() As pSettings_Report
        Get
            If mySettings_Report_Renamed Is Nothing Then
                mySettings_Report_Renamed = New pSettings_Report
                mySettings_Report_Renamed.Dock = DockStyle.Fill
            End If
            mySettings_Report_Renamed.AlwaysRunMe()
            Return mySettings_Report_Renamed
        End Get
    End Property

    ''' <summary>
    ''' Picks a page for state, then swaps it in. Cases that read a property reuse one instance per
    ''' form and keep its contents between visits. Cases that use New get a clean instance each
    ''' visit, which is disposed when the next page arrives. A state with no Case leaves page
    ''' Nothing and the form unchanged.
    ''' </summary>
    Public Sub LoadPage(ByVal state As States, ByVal oldPage As Control)
        Dim page As Control = Nothing
        Select Case state

            ' End stops the process at once: forms get no closing events, Finally blocks do not
            ' run, and nothing after this line executes.
            Case States.None
                End

            Case States.StartPage
                page = MyStartForm

            Case States.OilPatterns
                page = MyOilPatterns

            ' A fresh page needs its Dock set here, because only the lazy properties set it for
            ' cached pages.
            Case States.PatternDesigner
                page = New pPatternDesign
                page.Dock = DockStyle.Fill


            Case States.BradatixSettings
                page = MyBradatixSettings
            Case States.Settings
                page = MySettings
            Case States.SevenDayPlanner
                ' The type shown here is p7DayPlanner2, not the p7DayPlanner held by
                ' My7DayPlanner.
                page = New p7DayPlanner2
                page.Dock = DockStyle.Fill
            Case States.PatternLibrary
                page = myPatternLibrary
            Case States.DownloadHistory
                page = myDownloadHistory
            Case States.PatternGlobalSettings
                page = New pPatternGlobalSettings
                page.Dock = DockStyle.Fill
            Case States.WalkSettings
                page = myWalkSettings
            Case States.StandardSkipping
                page = New pStandardSkipping
                page.Dock = DockStyle.Fill
            Case States.CustomSkipping
                page = New pCustomSkipping
                page.Dock = DockStyle.Fill
            Case States.GlobalLaneToLaneAdjustments
                page = New pGlobalLaneToLaneAdjustments
                page.Dock = DockStyle.Fill
            Case States.HistoryMonitor
                page = myHistoryMonitor
            Case States.MachineErrors
                page = New pMachineErrors
                page.Dock = DockStyle.Fill
            Case States.OilValveTime
                page = New pOilValveTime
                page.Dock = DockStyle.Fill
            Case States.BatteryUsage
                page = New pBatteryUsage
                page.Dock = DockStyle.Fill
            Case States.RunTimeHistory
                page = New pRuntimeHistory
                page.Dock = DockStyle.Fill
            Case States.LanesMilesHours
                page = New pLanesMilesHours
                page.Dock = DockStyle.Fill
            Case States.OperatingHistory
                page = New pOperatingHistory
                page.Dock = DockStyle.Fill
            Case States.Library
                page = myLibrary
            Case States.Tools
                page = myTools
            Case States.DataMemories
                page = New pDataMemories
                page.Dock = DockStyle.Fill
            Case States.MachineAdjustments
                page = myMachineAdjustments
            Case States.VoltageCalibration
                page = New pVoltageCalibration
                page.Dock = DockStyle.Fill
            Case States.MotorSpeeds
                page = New pMotorSpeeds
                page.Dock = DockStyle.Fill
            Case States.AdvancedLaneToLane
                page = New pAdvancedLaneToLane
                page.Dock = DockStyle.Fill
            Case States.MachineSetup
                page = New pMachineSetup
                page.Dock = DockStyle.Fill
            Case States.ChangePasswords
                page = New pChangePasswords
                page.Dock = DockStyle.Fill
            Case States.MoonWalk
                page = New pMoonWalk
                page.Dock = DockStyle.Fill
            Case States.PLCData
                page = myPLCData
            Case States.ReadWriteAllPatterns
                page = New pReadWriteAllPatterns2
                page.Dock = DockStyle.Fill
            Case States.ProductCalculator
                page = myProductCalculator
            Case States.Settings_Report
                page = mySettings_Report

        End Select

        '-------------------------------------------------
        ' Removes the old page from the controls
        ' and adds the new one.

        If Not (page Is Nothing) Then
            ' Clear removes every control on the form, not only oldPage, and does not dispose
            ' them. Cached pages survive to be added again on a later visit. A page built fresh
            ' is disposed once the next page replaces it.
            Dim oldFresh As Control = freshPage_Renamed
            ' Clear takes every control, including designer controls on the first call, so the
            ' form ends with only the new page.
            Me.Controls.Clear()
            Me.Controls.Add(page)
            ' Trace StartPage, then PatternDesigner, then Tools. Showing the designer stores it
            ' here. Moving to Tools reads it into oldFresh, swaps the pages, stores Nothing
            ' because Tools is cached, and disposes the designer. Leaving Tools finds oldFresh
            ' Nothing and disposes nothing.
            freshPage_Renamed = If(IsCachedPage(page), Nothing, page)
            ' Dispose runs after Clear and Add so the old page is already off the form. The
            ' identity test keeps the page just added from being disposed.
            If oldFresh IsNot Nothing AndAlso oldFresh IsNot page Then oldFresh.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Compares by reference against each backing field that LoadPage reaches through a property; a
    ''' field still Nothing never matches because page is non-Nothing here. If a state is switched
    ''' from New to its property, its field must be added to this list. Otherwise the cached page
    ''' would be disposed on the next switch, and a disposed control would be added on the following
    ''' visit.
    ''' </summary>
    Private Function IsCachedPage(ByVal page As Control) As Boolean
        Return page Is myStartForm_Renamed OrElse page Is myOilPatterns_Renamed OrElse
            page Is myBradatixSettings_Renamed OrElse page Is mySettings_Renamed OrElse
            page Is myPatternLibrary_Renamed OrElse page Is myDownloadHistory_Renamed OrElse
            page Is myWalkSettings_Renamed OrElse page Is myHistoryMonitor_Renamed OrElse
            page Is myLibrary_Renamed OrElse page Is myTools_Renamed OrElse
            page Is myMachineAdjustments_Renamed OrElse page Is myPLCData_Renamed OrElse
            page Is myProductCalculator_Renamed OrElse page Is mySettings_Report_Renamed
    End Function


    Public Sub LoadReportPage(ByVal state As States, ByVal pattern As PatternMicsPerLoad, ByVal Overhead As Boolean, ByVal wait As Threading.Thread, ByVal Notes As String, ByVal index As Integer)

    End Sub
#End Region

End Class
