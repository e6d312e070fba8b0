' Declares the fields, dispose logic and constructor for an editor form for laser output
' parameters that draws a demand graph. The fields include per-parameter context menus and
' multipliers, graph margins and scaling, drag and position tracking, and default mean, peak,
' width and frequency values for continuous-wave, pulsed and fiber-pierce modes. Headroom-related
' limits are computed from clsLaserSpec when the form is constructed.
Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOldParameterEditor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form release its handle even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With As New, each of the three names gets its own separate ContextMenu instance.
    ''' </summary>
    Private cMenuMeanDemandMultiplier, cMenuPeakDemandMultiplier, cMenuFrequencyMultiplier As New ContextMenu
    Private cMenuWidthMultiplier, cMenuRampUpMultiplier, cMenuRampDownMultiplier As New ContextMenu
    Private intMeanDemandMultiplier, intPeakDemandMultiplier, intFrequencyMultiplier As Integer
    Private intWidthMultiplier, intRampUpMultiplier, intRampDownMultiplier As Integer
    Private intYAxisGraphScaleFactor As Integer = 1
    Private intYAxisGraphPercentageHeadroom As Integer = clsLaserSpec.shoOutputPowerHeadroom
    ''' <summary>
    ''' The limit is 100 percent plus the spec headroom; a headroom of 10 would give 110.
    ''' </summary>
    Private sinMaximumDemandLevel As Single = 100 + clsLaserSpec.shoOutputPowerHeadroom
    Private sinMaxMeanDemandPercentage As Single = 100 + clsLaserSpec.shoOutputPowerHeadroom
    Private sinMaxPeakDemandPercentage = 100 + clsLaserSpec.shoOutputPowerHeadroom
    Private booFormLoaded As Boolean = False
    Private booDraggingXEnabled As Boolean = False
    Private booDraggingYEnabled As Boolean = False
    Private intXStart As Integer
    Private intYStart As Integer
    Private booControlsSetForSafeMode As Boolean
    ''' <summary>
    ''' GetCursorPos fills POINTAPI with screen coordinates; GetDC and GetPixel then read the colour
    ''' of one pixel from a device context.
    ''' </summary>
    Private Declare Function GetCursorPos Lib "user32" (ByRef lpPoint As POINTAPI) As Integer
    Private Declare Function GetDC Lib "user32" (ByVal hwnd As Integer) As Integer
    Private Declare Function GetPixel Lib "gdi32" (ByVal hdc As Integer, ByVal x As Integer, ByVal y As Integer) As Integer
    Private intLockedLeftPosition As Integer
    Private intLockedTopPosition As Integer
    Private booRedLining As Boolean = False
    Private sinDeratedFiberPierceScaleFactor As Single = clsLaserSpec.sinFibrePierceScaleFactor
    Private eLaserOutputMode As modLaserDefs.OutputMode
    Private intGraphLeftMargin As Integer = 35, intGraphRightMargin As Integer = 0, intGraphBaseMargin As Integer = 16, intGraphTopMargin As Integer = 7
    Private sinPixelsPerYAxisGraphUnit, sinPixelsPerXAxisGraphUnit As Single
    Private intCyclesToDisplayOnGraph As Integer = 1
    ''' <summary>
    ''' Continuous-wave defaults have only a mean level, with peak, width and frequency all zero.
    ''' </summary>
    Private Const cDefaultCWMean As Integer = 20
    Private Const cDefaultCWPeak As Integer = 0
    Private Const cDefaultCWWidth As Integer = 0
    Private Const cDefaultCWFrequency As Integer = 0
    Private Const cDefaultPulseMean As Integer = 0
    Private Const cDefaultPulsePeak As Integer = 20
    Private Const cDefaultPulseWidth As Integer = 20
    Private Const cDefaultPulseFrequency As Integer = 5
    ''' <summary>
    ''' The fiber-pierce frequency default equals cMaxFiberPierceFrequency, so it starts at its
    ''' upper bound.
    ''' </summary>
    Private Const cDefaultFiberPierceMean As Integer = 70
    Private Const cDefaultFiberPiercePeak As Integer = 140
    Private Const cDefaultFiberPierceWidth As Integer = 10
    Private Const cDefaultFiberPierceFrequency As Integer = 10
    Private Const cMaxFiberPierceFrequency As Integer = 10
    Private Const cSecondsToMicroseconds As Integer = 1000000
    ''' <summary>
    ''' Multiplying by 0.001 converts hertz to kilohertz: 5000 Hz becomes 5 kHz.
    ''' </summary>
    Private Const cHertzToKiloHertz As Double = 0.001
    Private Const cToPercentage As Integer = 100
    Private Const cRedLineLevel As Integer = 100

    ''' <summary>
    ''' Field initializers above run before InitializeComponent builds the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
