Option Strict Off
Imports XComponent.SliderBar
Imports FiberViewClassLib
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLaserSettings
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents modLpSelect As System.Windows.Forms.DataGridViewCheckBoxColumn

    ' Declare the branding text string.

    ''' <summary>
    ''' A Boolean field starts as False, so no low power mode set is flagged until code sets this.
    ''' </summary>
    Private lowPowerModeSetRequired As Boolean

    ' Variables associated with reading/writing to laser settings file

    ''' <summary>
    ''' A TimeSpan field starts as TimeSpan.Zero until a difference is assigned to it.
    ''' </summary>
    Private warningTimeDifference As TimeSpan
    Private expireTimeDifference As TimeSpan

    ''' <summary>
    ''' This field starts as False, so the form begins with no download in progress.
    ''' </summary>
    Private downloadingBinFile As Boolean

    ''' <summary>
    ''' Dim at class level declares a Private field. WithEvents lets this track bar's events be
    ''' handled with Handles clauses.
    ''' </summary>
    Dim WithEvents trackBar As MACTrackBar

    ''' <summary>
    ''' The leading underscore is only a naming choice. WithEvents still applies, so its Tick can be
    ''' bound with Handles.
    ''' </summary>
    Dim WithEvents _tmrCheckForResponse As Timer

    ''' <summary>
    ''' An enum field starts at the member whose value is zero, if there is one, until it is
    ''' assigned.
    ''' </summary>
    Private enumShutterSettings As clsShutterControl.ShutterSettings

    ' Variable to record the Brightness level of point diode displayed.
    Private bytPDBrightnessRecord As Byte

    ' Declare a variable to record the last update time of the solenoid down case.

    ' Read from the laser and used to set the text box.
    Private douInitialSolenoidSetPoint As Double
    ''' <summary>
    ''' This field starts as False, so an unread initial state looks the same as a closed one.
    ''' </summary>
    Private booInitialSolenoidState As Boolean

    ' This boolean is a flag to indicate if the GUI is currently being loaded.

    ' Flag to recognise custom Button Click event for power meter PD actual power.

    ' Declare a variable to store previous selections of shutter Local Remote Combobox selections.

    ' Boolean flag to indicate if it is the first time the form is shown.

    ' String to store the header string to start of every request.
End Class
