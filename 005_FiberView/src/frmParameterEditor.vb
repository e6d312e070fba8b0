Option Explicit On

Imports Common.frmMessageBox
Imports Common.Const_renamed
Imports LaserControlInterface
Imports FiberViewClassLib
Imports FiberView.modFibreLib
Imports System.Xml 'For saving and loading parameter set files
Imports System.Xml.XPath 'For saving and loading parameter set files
Imports LaserData


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmParameterEditor
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents nudMeanDemand As System.Windows.Forms.NumericUpDown
    Friend WithEvents labSimmerMode As System.Windows.Forms.Label
    Friend WithEvents labTriggerMode As System.Windows.Forms.Label
    Friend WithEvents labVariMode As System.Windows.Forms.Label
    Friend WithEvents labEPCMode As System.Windows.Forms.Label
    Friend WithEvents labRampDown As System.Windows.Forms.Label
    Friend WithEvents labMeanDemand As System.Windows.Forms.Label
    Friend WithEvents labRampUp As System.Windows.Forms.Label
    Friend WithEvents labWidth As System.Windows.Forms.Label
    Friend WithEvents labPeakDemand As System.Windows.Forms.Label
    Friend WithEvents labFrequency As System.Windows.Forms.Label
    Friend WithEvents labMeanDemandMultiplier As System.Windows.Forms.Label
    Friend WithEvents labPeakDemandMultiplier As System.Windows.Forms.Label
    Friend WithEvents labFrequencyMultiplier As System.Windows.Forms.Label
    Friend WithEvents labWidthMultiplier As System.Windows.Forms.Label
    Friend WithEvents labRampUpMultiplier As System.Windows.Forms.Label
    Friend WithEvents labRampDownMultiplier As System.Windows.Forms.Label
    Friend WithEvents cboPierceDetect As System.Windows.Forms.ComboBox
    Friend WithEvents picPierceDetect As System.Windows.Forms.PictureBox
    Friend WithEvents cboOutputMode As FiberView.ComboBoxEx
    Friend WithEvents labOutputMode As System.Windows.Forms.Label
    Friend WithEvents tsBtnRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' One pierce detect parameter form is created with the editor and reused for its lifetime.
    ''' </summary>
    Private frmPierceDetectParams As New frmPierceDetectParameters

    'These hold the list of radio buttons for the multiplier selections
    Private cMenuMeanDemandMultiplier As ContextMenu = New ContextMenu
    ''' <summary>
    ''' Each multiplier value is paired with the context menu declared just above it, which holds
    ''' the radio item choices for that field.
    ''' </summary>
    Private intMeanDemandMultiplier As Integer

    Private cMenuPeakDemandMultiplier As ContextMenu = New ContextMenu
    Private intPeakDemandMultiplier As Integer

    Private cMenuFrequencyMultiplier As ContextMenu = New ContextMenu
    Private intFrequencyMultiplier As Integer

    Private cMenuWidthMultiplier As ContextMenu = New ContextMenu
    Private intWidthMultiplier As Integer

    Private cMenuRampUpMultiplier As ContextMenu = New ContextMenu
    Private intRampUpMultiplier As Integer

    Private cMenuRampDownMultiplier As ContextMenu = New ContextMenu
    Private intRampDownMultiplier As Integer

    'Determines the pixels allocated to each YAxisGraph Percentage
    Private intYAxisGraphScaleFactor As Integer = 1 'Zoom only on Y-Axis graph

    'Set the default to be the global setting
    Private intYAxisGraphPercentageHeadroom As Integer = clsLaserSpec.shoOutputPowerHeadroom

    'Holds the current maximum demand levels
    Private sinMaximumDemandLevel As Single = 100 + clsLaserSpec.shoOutputPowerHeadroom

    'Store the maximum mean demand percentage
    Dim sinMaxMeanDemandPercentage As Single = 100 + clsLaserSpec.shoOutputPowerHeadroom
    ''' <summary>
    ''' This starts at the same ceiling as the mean limit, 100 plus the headroom. A headroom of 10
    ''' gives 110.
    ''' </summary>
    Dim sinMaxPeakDemandPercentage = 100 + clsLaserSpec.shoOutputPowerHeadroom

    'Set if the form has been initialised
    Private booFormLoaded As Boolean = False

    'Enter run mode when either set
    Private booDraggingXEnabled As Boolean = False
    ''' <summary>
    ''' Either drag flag being True means a drag is in progress.
    ''' </summary>
    Private booDraggingYEnabled As Boolean = False

    'Default cursor position when dragging starts
    Private intXStart As Integer
    ''' <summary>
    ''' These hold the cursor coordinates captured when a drag begins, so later moves can be
    ''' measured against them.
    ''' </summary>
    Private intYStart As Integer
    Private sinXDragPosition As Single

    'Remember the YM4 DAC and client positions
    Private intLockedLeftPosition, intLockedTopPosition As Integer

    'Holds the red line status
    Private booRedLining As Boolean = False

    'This is the maximum required frequency of a single 5kW fibre pierce
    Private sinDeratedFiberPierceScaleFactor As Single = clsLaserSpec.sinFibrePierceScaleFactor

    'Holds the numerical value of the shape selected in this editor
    Private bytRequestedUserShapeNumber As Byte

    'This holds the local variables which remember/store the output mode
    Private eLaserOutputMode As OutputMode

    'Bool to interlock the output mode change process
    Private booChangingOutputMode As Boolean

    'Determines which parameter set this form is currently editing
    Private bytEditingParameterSetNumber As Byte

    'Indicates if the parameter set is currently being loaded
    Private booLocallyLoadingParameterSet As Boolean

    'These parameters define the scale of the output graph
    Private intGraphLeftMargin As Integer = 35
    ''' <summary>
    ''' Each margin is in pixels. With no right margin, the plot runs to the right edge of the
    ''' picture.
    ''' </summary>
    Private intGraphRightMargin As Integer = 0
    Private intGraphBaseMargin As Integer = 16
    Private intGraphTopMargin As Integer = 7
    ''' <summary>
    ''' These start at 0, and nothing in this declaration block sets them.
    ''' </summary>
    Private sinPixelsPerYAxisGraphUnit As Single
    Private sinPixelsPerXAxisGraphUnit As Single
    ''' <summary>
    ''' A single cycle of the output is drawn unless this is changed.
    ''' </summary>
    Private intCyclesToDisplayOnGraph As Integer = 1

    'Determines the current EPC mode
    Private eCurrentEPCMode As eEPCMode = eEPCMode.cEPCOff 'Default to EPC off
    ''' <summary>
    ''' With EPC off by default, the EPC level is hidden and zero to match.
    ''' </summary>
    Private booShowEPCLevel As Boolean = False
    Private sinCurrentEPCLevel As Single = 0

    'Used to turn off parameter updates when setting parameters internally
    Private PauseParamUpdateForParam As Integer = 0

    'Defines a set of default parameters.  
    'For convinience, use the same value as the power supply
    Private Const cDefaultCWMean As Integer = 20 '% Of full power
    ''' <summary>
    ''' In CW mode only the mean is non-zero. Peak, width and frequency are all 0.
    ''' </summary>
    Private Const cDefaultCWPeak As Integer = 0 '% Of full power
    Private Const cDefaultCWWidth As Integer = 0 '% Of dwell time
    Private Const cDefaultCWFrequency As Integer = 0

    ''' <summary>
    ''' In pulse mode the mean is 0 and the output comes from the peak, width and frequency.
    ''' </summary>
    Private Const cDefaultPulseMean As Integer = 0 '0% Of full power
    Private Const cDefaultPulsePeak As Integer = 20 '20% Of full power
    Private Const cDefaultPulseWidth As Integer = 20
    Private Const cDefaultPulseFrequency As Integer = 5 '5Hz

    Private Const cDefaultFiberPierceMean As Integer = 70 '70% Of full power
    ''' <summary>
    ''' 140 is above the red line level of 100, so a default fibre pierce set starts in red-line
    ''' territory. It fits under the 100 + headroom ceiling only when the headroom is at least 40.
    ''' </summary>
    Private Const cDefaultFiberPiercePeak As Integer = 140 '140% Of full power
    Private Const cDefaultFiberPierceWidth As Integer = 10 '10% of dwell time
    Private Const cDefaultFiberPierceFrequency As Integer = 10 '10Hz
    ''' <summary>
    ''' The default pierce frequency equals this maximum, so the default already sits on the upper
    ''' bound. Raising the default past 10 needs this limit raised too.
    ''' </summary>
    Private Const cMaxFiberPierceFrequency As Integer = 10 '10Hz

    Private Const cDefaultSineMean As Integer = 25 '25% Of full power
    Private Const cDefaultSinePeak As Integer = 50 '50% Of full power
    ''' <summary>
    ''' The width is ignored for the sine shape, so its value here has no effect.
    ''' </summary>
    Private Const cDefaultSineWidth As Integer = 0 'Dont care.  0% of dwell time
    Private Const cDefaultSineFrequency As Integer = 5 '5Hz

    'The following constants form part of a real-world to pc value conversion
    Private Const cSecondsToMicroseconds As Integer = 1000000
    ''' <summary>
    ''' Multiplying converts hertz to kilohertz, so 5 Hz becomes 0.005 kHz. The line above works the
    ''' same way: 0.002 s times 1000000 gives 2000 microseconds.
    ''' </summary>
    ''' <summary>
    ''' This turns a fraction into a percentage, so 0.25 becomes 25.
    ''' </summary>
    Private Const cToPercentage As Integer = 100

    'The output graph actual size
    Private Const OutputGraphWidth As Integer = 384
    Private Const OutputGraphHeight As Integer = 240

    'The red line level expressed as a constant
    Private Const cRedLineLevel As Integer = 100

    ''' <summary>
    ''' Field initialisers run before this body, so the context menus and the pierce detect form
    ''' already exist. Every WithEvents control stays Nothing until InitializeComponent returns, so
    ''' nothing may touch a control before it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when the designer added no components, so it is checked before
            ' Dispose.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form is disposed even when disposing the component
            ' list throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
