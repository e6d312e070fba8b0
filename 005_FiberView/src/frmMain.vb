' Declares the main window's state and nothing else: designer-bound menu items and labels, one
' reference per child window it can hold, shutter and update counters with timestamps, text
' buffers for parameter-set and process-cycle data, fixed basic-mode panel geometry, and a Win32
' key-state import. No methods are defined here. Each field without an initializer starts at its
' type default (Nothing, 0, False or Date.MinValue) until code assigns it. The WithEvents fields
' let methods with Handles clauses receive their events, and assigning a new object to such a
' field moves those handlers to it.
#Region " Imports Statements "

Imports System.IO.Ports
Imports System.Threading
Imports LaserRemoting
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.PowerPacks
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents separator As System.Windows.Forms.ToolStripLabel
    Private WithEvents msmView_PowerResolution As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents msmView_DecimalPlaces As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents msmView_NoDecimalPlaces As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents msmView_EnergyResolution As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents msmView_Display2DecimalPlaces As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents msmView_Display3DecimalPlaces As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tsPowerCalibration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmView_Display_LaserModules As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsTempCompConfig As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents msmEventLogs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsDevelopmentTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsPowerCalibrationSettings As System.Windows.Forms.ToolStripMenuItem

#Region " Member Variables "
    ''' <summary>
    ''' Field initializers run when the form is constructed, before the constructor body, so this
    ''' object and shuiCommunications exist before any other code runs.
    ''' </summary>
    Private BrandString As New FiberViewClassLib.clsBrandingStrings

    Private m_IsInitializing As Boolean

    ''' <summary>
    ''' Each child window has a single field, so the form holds at most one instance of each, and
    ''' each starts as Nothing.
    ''' </summary>
    Private frmNewLaserStatus As frmLaserStatus
    Private frmNewSystemStatus As frmSystemStatus
    Private frmNewSystemOverview As frmSystemOverView
    Private frmNewParameterEditor As frmParameterEditor
    Private frmNewOldParameterEditor As frmOldParameterEditor
    Private frmNewParameterStatus As frmParameterStatus
    Private frmNewProcessCycles As frmProcessCycles
    Private frmNewProcessCycleEditor As frmProcessCycleEditor
    Private frmNewLogs As frmLogs
    Private frmNewEventLogs As frmEventLogs
    Private frmNewPowerTest As frmPowerTest_New
    Private frmNewInterlockStatus As frmInterlockStatus
    Private frmNewSoftwareVersions As frmSoftwareVersions
    Private frmNewCommsMonitor As frmCommsMonitor
    Private frmNewMCIFTest As frmMCIF
    Private frmNewAdvancedDiagnostics As frmAdvancedDiagnostics
    ''' <summary>
    ''' Only these two child windows are WithEvents, so only their events can be bound through
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents frmNewLaserModules As frmLaserModules
    Private WithEvents frmNewDiodeCalibrationDueWarning As frmDiodeCalibrationDueWarning
    ''' <summary>
    ''' These panel fields are typed as the base Form, so any Form subclass can be assigned to them.
    ''' </summary>
    Private frmPanStatusView As System.Windows.Forms.Form
    Private frmPanOverView As System.Windows.Forms.Form
    Private frmPanMainView As System.Windows.Forms.Form
    Private frmPanSelectOverView As System.Windows.Forms.Form
    Private frmPanSelectMainView As System.Windows.Forms.Form
    Private frmSoakAndCycle As FrmSoakAndCycle
    Private frmPierceDetect As frmPierceDetect
    Private frmPowerCal As frmPowerCal
    Private frmTempCompConfig As frmTempCompConfig
    Private frmPowerMonitoring As frmPowerMonitoring


    Private intAdvancedModeDisplayHeight As Integer
    Private intShutterOpenTime As Integer
    ''' <summary>
    ''' Byte counters hold 0 to 255, and with Visual Basic's default overflow checking, incrementing
    ''' past 255 throws an OverflowException.
    ''' </summary>
    Private bytStartUpShutterDiagCount As Byte
    Private bytShutterLoopCounterAtStartup As Byte
    ''' <summary>
    ''' Declared as Object, it starts as Nothing, which converts to False in a Boolean context.
    ''' </summary>
    Private boolAlternateShutterUpdate As Object

    Private readParameterSet As Boolean
    Private parameterIndex As Byte
    Private shuiCommunications As New SHUIComms

    Private datInitialUpdateTimeRecord As Date
    Private datCurrentUpdateTimeRecord As Date

    ''' <summary>
    ''' These strings start as Nothing, not as empty text.
    ''' </summary>
    Private parameterSetData As String
    Private processCycleData As String

    Private powPassAccepted As Boolean

    Private EnableStartButton As Boolean
    Private TCStartButtonCounter As Integer
    Private BasicModeDisplayWidth As Integer
    Private BasicModeDisplayHeight As Integer

    'Setting form Parameters in Basic Mode
    Private Const BasicModeStatusViewPanelDisplayWidth As Integer = 692
    ''' <summary>
    ''' In basic mode, the status view panel fills a 692 by 334 area with its top-left corner at (0,
    ''' 99), so it covers x 0 to 692 and y 99 to 433.
    ''' </summary>
    Private Const BasicModeStatusViewPanelDisplayHeight As Integer = 334
    Private Const BasicModeStatusViewPanelLeft As Integer = 0
    Private Const BasicModeStatusViewPanelTop As Integer = 99
    ''' <summary>
    ''' Every overview and main view constant is zero, which gives those panels no size or offset in
    ''' basic mode.
    ''' </summary>
    Private Const BasicModeOverViewPanelDisplayWidth As Integer = 0
    Private Const BasicModeOverViewPanelDisplayHeight As Integer = 0
    Private Const BasicModeOverViewPanelLeft As Integer = 0
    Private Const BasicModeOverViewPanelTop As Integer = 0
    Private Const BasicModeMainViewPanelDisplayWidth As Integer = 0
    Private Const BasicModeMainViewPanelDisplayHeight As Integer = 0
    Private Const BasicModeMainViewPanelLeft As Integer = 0
    Private Const BasicModeMainViewPanelTop As Integer = 0
#End Region

    ''' <summary>
    ''' A negative result means the high-order bit is set, which marks the key as currently held
    ''' down.
    ''' </summary>
    Private Declare Function GetAsyncKeyState Lib "USER32.DLL" (ByVal vKey As Integer) As Short

End Class
