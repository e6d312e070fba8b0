' Declares the state of the advanced diagnostics form, a designer-generated partial class. It
' covers indicator images and grid styling, and per-channel record lists with latest values for
' thirteen monitor channels. It also holds shutter, modulator and safety-card selections, monitor
' range limits, unit-conversion constants and auto-logging state.
Imports System.ComponentModel
Imports System.Threading
Imports FiberView.My
Imports FiberViewClassLib
Imports PRIRIVIK
Imports LaserRemoting
Imports System.Text
Imports LaserData

#Region "Auto Power settings table row index values"

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' ReadOnly image, style and font fields can only be assigned in their declaration or a
    ''' constructor, and none is assigned here.
    ''' </summary>
    Private ReadOnly imgLedGreen As System.Drawing.Image
    Private ReadOnly imgLedRed As System.Drawing.Image
    Private ReadOnly imgLedDkGrey As System.Drawing.Image
    Private ReadOnly imgLedBlue As System.Drawing.Image
    Private ReadOnly imgArrowLeft As System.Drawing.Image
    Private ReadOnly imgArrowRight As System.Drawing.Image
    Private ReadOnly CellStyle As System.Windows.Forms.DataGridViewCellStyle
    Private ReadOnly CellFont As System.Drawing.Font
    Private DiodeBarRectArr() As System.Drawing.Rectangle
    Private soakCycleFrmOpen As Boolean
    Private intSelectedModulator As Integer
    ''' <summary>
    ''' Typed Byte despite its prefix, so it holds 0 to 255 only.
    ''' </summary>
    Private intSafetyCard As Byte
    ''' <summary>
    ''' Reference-type fields such as this array are Nothing until assigned, so indexing them
    ''' earlier throws NullReferenceException.
    ''' </summary>
    Private safetyCardData() As Byte
    Private colTargetOutputPower As System.Drawing.Color
    Private colNewCalibrationData As System.Drawing.Color
    Private colOldCalibrationData As System.Drawing.Color
    Private RunTimesBarColour As System.Drawing.Color
    Private intLockedLeftPosition As Integer
    Private intLockedTopPosition As Integer
    Private intMaximumRecordCount As Integer
    ''' <summary>
    ''' ArrayList stores items as Object, so a Single added here is boxed and must be cast back to
    ''' Single when read.
    ''' </summary>
    Private sinMonitorChannel1Record As System.Collections.ArrayList
    Private sinMonitorChannel2Record As System.Collections.ArrayList
    Private sinMonitorChannel3Record As System.Collections.ArrayList
    Private sinMonitorChannel4Record As System.Collections.ArrayList
    Private sinMonitorChannel5Record As System.Collections.ArrayList
    Private sinMonitorChannel6Record As System.Collections.ArrayList
    Private sinMonitorChannel7Record As System.Collections.ArrayList
    Private sinMonitorChannel8Record As System.Collections.ArrayList
    Private sinMonitorChannel9Record As System.Collections.ArrayList
    Private sinMonitorChannel10Record As System.Collections.ArrayList
    Private sinMonitorChannel11Record As System.Collections.ArrayList
    Private sinMonitorChannel12Record As System.Collections.ArrayList
    Private sinMonitorChannel13Record As System.Collections.ArrayList
    Private sinMonitorChannel1Value As Single
    Private sinMonitorChannel2Value As Single
    Private sinMonitorChannel3Value As Single
    Private sinMonitorChannel4Value As Single
    Private sinMonitorChannel5Value As Single
    Private sinMonitorChannel6Value As Single
    Private sinMonitorChannel7Value As Single
    Private sinMonitorChannel8Value As Single
    Private sinMonitorChannel9Value As Single
    Private sinMonitorChannel10Value As Single
    Private sinMonitorChannel11Value As Single
    Private sinMonitorChannel12Value As Single
    Private sinMonitorChannel13Value As Single
    Private intshutterDiagnosticsSelection As Integer
    Private intshutterNumbSelected As Integer
    Private booShuttersFitted As Boolean
    Private intModulatorSelected As Integer
    Private intNumberOfModulators As Integer
    Private boolModulatorsEnabled() As Boolean
    Private laserMonitorRangesMax As List(Of Integer)
    Private laserMonitorRangesMin As List(Of Integer)
    ''' <summary>
    ''' Scales a fraction to a percentage, for example 0.25 * 100 = 25.
    ''' </summary>
    Private Const cToPercentage As Integer = 100
    ''' <summary>
    ''' Multiplying by 0.001 converts hertz to kilohertz, for example 2000 Hz gives 2 kHz.
    ''' </summary>
    Private Const cHertzToKiloHertz As Double = 0.001
    ''' <summary>
    ''' Multiplying seconds by 1,000,000 gives microseconds, for example 0.5 s gives 500,000 µs.
    ''' </summary>
    Private Const cSecondsToMicroseconds As Integer = 1000000
    Private ReadOnly dFont As System.Drawing.Font

#Region " Auto Logging Rountines - Variable Declarations "
    Private autoLogging As Boolean
    Private dataBuilder As StringBuilder
    Private laserDataWriter As LogController
    ''' <summary>
    ''' Declared as the untyped System.Array base, so elements are reached through GetValue and
    ''' SetValue or late binding rather than typed indexing.
    ''' </summary>
    Private dataTableArray As System.Array

    Private fileName As String

#End Region

End Class
#End Region
