' Reads configuration, modulator-status, protection and card reports for the current laser from
' the communications server and copies them into form fields, per-modulator status objects and
' per-card version arrays. Each report arrives as a late-bound Object indexed by LaserConstants
' enumerations, which is why Option Strict is off: every element is converted at runtime to the
' type of the field it lands in. Every reader wraps only its server call in Try/Catch. On any
' exception it calls HandleLostServerConnection and returns before reading the report, so earlier
' values are left untouched. The exception is ReadReservedVariableZoneParameter, which returns
' &HFF instead of shutting down.
Option Strict Off
Option Explicit On

Imports System.IO.Ports
Imports System.Threading
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.Win32
Imports FLCONST2

Partial Public Class frmStart
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Latch for the lost-connection path: it becomes True on the first failure and nothing here
	''' resets it, so every later failure returns without another message or Close.
	''' </summary>
	Private br As Boolean

	''' <summary>
	''' Copies the configuration report into clsLaserSpec and a few form-level fields, then warns
	''' the user if a style 129 laser reports a zero calibration gradient.
	''' </summary>
	Private Sub ReadConfigurationReport()
        ' Starts as Nothing so the variable is defined even if the server call throws, though the
        ' Catch returns before it is used.
        Dim ConfigurationReport As Object = Nothing   'Declare an Object to receive the configuration report.
		Try
            'Call the communications server to read the configuration report from the laser.
            ConfigurationReport = LaserServerConnection.LaserData.ReadConfigurationReport(bytLaserNetworkIDNumber)
		Catch
            ' Returning here leaves clsLaserSpec and the form fields holding whatever the previous
            ' successful read stored.
            HandleLostServerConnection()
            Return
		End Try

		'Extract each element of the configuration report from the object...
        strLaserName = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.strLaserName)
        ' These conversions sit outside the Try, so an element that cannot convert to its field's
        ' type raises a cast exception to the caller rather than reaching
        ' HandleLostServerConnection.
        clsLaserSpec.byLaserStyle = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.byLaserStyle)
        clsLaserSpec.strSerialNumber = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.strSerialNumber)
        clsLaserSpec.strMACAddress = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.strMACAddress)
        clsLaserSpec.shoMaximumLaserPower = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.shoMaximumLaserPower)
        clsLaserSpec.shoOutputPowerHeadroom = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.shoOutputPowerHeadroom)
        clsLaserSpec.sinOutputThreshold = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.sinOutputThreshold)
        clsLaserSpec.sinMaxDiodeCurrent = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.sinMaxDiodeCurrent)
        clsLaserSpec.sinAbsoluteMaxDiodeCurrent = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.sinAbsoluteMaxDiodeCurrent)
        clsLaserSpec.sinInitialMaxDiodeCurrent = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.sinInitialMaxDiodeCurrent)
        clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.sinCurrentDiodeCalibrationGraphGradient)
        clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.sinCurrentDiodeCalibrationGraphYAxisIntercept)
        clsLaserSpec.sinInitialDiodeCalibrationGraphGradient = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.sinInitialDiodeCalibrationGraphGradient)
        clsLaserSpec.sinInitialDiodeCalibrationGraphYAxisIntercept = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.sinInitialDiodeCalibrationGraphYAxisIntercept)
        clsLaserSpec.intNumberOfModulators = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.intNumberOfModulators)
        ' The element read through the intVHPSetting index is stored in vhpConfiguration, so these
        ' two names must be kept paired when either changes.
        clsLaserSpec.vhpConfiguration = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.intVHPSetting)
        clsLaserSpec.intBuildConfiguration = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.intBuildConfiguration)
        clsLaserSpec.sinMaxModulatorCurrent = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.sinMaxModulatorCurrent)
        clsLaserSpec.booWaterCooled = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.booWaterCooled)
        clsLaserSpec.booFibrePierceEnabled = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.booFibrePierceEnabled)
        clsLaserSpec.sinFibrePierceScaleFactor = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.sinFibrePierceScaleFactor)
        ' The case and spare temperature thresholds go to form-level fields, not clsLaserSpec,
        ' unlike the neighbouring values.
        sinCaseTemperatureHiAlarm = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.sinCaseTemperatureHiAlarm)
        sinCaseTemperatureHiWarning = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.sinCaseTemperatureHiWarning)
        sinSpareTemperatureHiAlarm = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.sinSpareTemperatureHiAlarm)
        sinSpareTemperatureHiWarning = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.sinSpareTemperatureHiWarning)
        clsLaserSpec.booPointingDiodeFitted = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.booPointingDiodeFitted)
        clsLaserSpec.booFanFitted = ConfigurationReport(LaserConstants.ConfigurationReportArrayIndexes.booFanFitted)
        'For laser style 129, check if the current diode calibration values are valid..
        If LaserServerConnection.LaserData.byLaserStyle = 129 Then
            ' A zero gradient is treated as "not calibrated". The values are still kept, and the
            ' user only gets a warning, not a failed read.
            If clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient = 0 Then
                'Invalid calibration values.
                'Disable the establish comms timer momentarily to prevent it firing whilst the following message is displayed...
                tmrEstablishCommsTimeout.Enabled = False
                ' MessageBox.Show blocks until OK, but form timers still tick during the modal
                ' loop, which is why the timeout timer is switched off around it. Re-enabling
                ' afterwards sets it True unconditionally, whatever its state was before this
                ' method ran.
                System.Windows.Forms.MessageBox.Show(My.Resources.FiberViewResource.rs_frmStart_FiberView_has_detected_that_the_connected_laser_has_not_been_calibrated_ & System.Environment.NewLine & My.Resources.FiberViewResource.rs_frmStart_Calibration_is_strongly_recommended_for_optimum_laser_performance_, My.Resources.FiberViewResource.rs_frmStart_Laser_Not_Calibrated, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                'Re-enable the establish comms timeout timer..
                tmrEstablishCommsTimeout.Enabled = True
            End If
        End If
	End Sub


	''' <summary>
	''' bytModulatorID is both sent to the server and used directly as the index into
	''' clsModulatorStatus, so it must be a valid index of that array. For example, ID 2 updates
	''' clsModulatorStatus(2).
	''' </summary>
	Private Sub ReadModulatorStatus(ByVal bytModulatorID As Byte)
		'Read the latest status report for the specified modulator from the laser.
		'The modulator status report returned by the laser contains the status of the requested modulator...
		Dim ModulatorStatusReport As Object = Nothing
		Try
			'Read the modulator status report from the laser..
            ModulatorStatusReport = LaserServerConnection.LaserData.ReadModulatorStatusReport(bytLaserNetworkIDNumber, bytModulatorID)
		Catch
            ' On failure the modulator's stored status keeps its previous values.
            HandleLostServerConnection()
            Return
		End Try

        'Retrieve the modulator information from the report...
        clsModulatorStatus(bytModulatorID).sinDiodeTemperatureHiAlarmLimit = ModulatorStatusReport(LaserConstants.ModulatorStatusReportArrayIndexes.sinDiodeTemperatureHiAlarmLimit)
        ' The diode current arrives under the sinModulatorDiodeCurrent index but is stored as
        ' sinDiodeCurrent.
        clsModulatorStatus(bytModulatorID).sinDiodeTemperatureHiWarningLimit = ModulatorStatusReport(LaserConstants.ModulatorStatusReportArrayIndexes.sinDiodeTemperatureHiWarningLimit)
        clsModulatorStatus(bytModulatorID).sinDiodeCurrent = ModulatorStatusReport(LaserConstants.ModulatorStatusReportArrayIndexes.sinModulatorDiodeCurrent)
        clsModulatorStatus(bytModulatorID).sinDiodeTemperature = ModulatorStatusReport(LaserConstants.ModulatorStatusReportArrayIndexes.sinDiodeTemperature)
        clsModulatorStatus(bytModulatorID).booModulatorEnabledState = ModulatorStatusReport(LaserConstants.ModulatorStatusReportArrayIndexes.booModulatorEnabledState)
        clsModulatorStatus(bytModulatorID).booModulatorMeanPowerTrip = ModulatorStatusReport(LaserConstants.ModulatorStatusReportArrayIndexes.booModulatorMeanPowerTrip)
        clsModulatorStatus(bytModulatorID).booModulatorEarthTrip = ModulatorStatusReport(LaserConstants.ModulatorStatusReportArrayIndexes.booModulatorEarthTrip)
        clsModulatorStatus(bytModulatorID).booModulatorOverTemperature = ModulatorStatusReport(LaserConstants.ModulatorStatusReportArrayIndexes.booModulatorOverTemperature)
        clsModulatorStatus(bytModulatorID).intModulatorAddress = ModulatorStatusReport(LaserConstants.ModulatorStatusReportArrayIndexes.intModulatorAddress)
	End Sub

	''' <summary>
	''' Copies the burn-back and back-reflection protection settings from the protection report into
	''' form-level fields, one element per field.
	''' </summary>
	Private Sub ReadProtectionReport()
		Dim ProtectionReport As Object = Nothing
		' Only the server call is guarded. The assignments below run only after a successful read.
		Try
			'Read the latest protection report from the laser...
            ProtectionReport = LaserServerConnection.LaserData.ReadProtectionReport(bytLaserNetworkIDNumber)
		Catch
            HandleLostServerConnection()
            Return
		End Try

        booBurnBackProtectionEnabled = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.booBurnBackProtectionEnabled)
        intBurnBackProtectionSampleTime = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.intBurnBackProtectionSampleTime)
        sinBurnBackProtectionPhaseDelayTime = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.sinBurnBackProtectionPhaseDelayTime)
        sinBurnBackProtectionThreshold = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.sinBurnBackProtectionThreshold)
        intBurnBackProtectionFailureCount = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.intBurnBackProtectionFailureCount)
        ' The index constant is spelled intSafeModeRecoverPulseCount while the field is
        ' intSafeModeRecoveryPulseCount.
        intSafeModeRecoveryPulseCount = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.intSafeModeRecoverPulseCount)
        booCoreBackReflectionProtectionEnabled = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.booCoreBackReflectionProtectionEnabled)
        booCmsBackReflectionProtectionEnabled = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.booCmsBackReflectionProtectionEnabled)
        sinBackReflectionProtectionAbsTempAlarm = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.sinBackReflectionProtectionAbsTempAlarm)
        sinBackReflectionProtectionAbsTempWarning = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.sinBackReflectionProtectionAbsTempWarning)
        sinBackReflectionProtectionDiffTempAlarm = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.sinBackReflectionProtectionDiffTempAlarm)
        sinBackReflectionProtectionDiffTempWarning = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.sinBackReflectionProtectionDiffTempWarning)
        sinBackReflectionProtectionWarningLevel = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.sinBackReflectionProtectionWarningLevel)
        intBackReflectionProtectionWarningTime = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.intBackReflectionProtectionWarningTime)
        sinBackReflectionProtectionAlarmLevel = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.sinBackReflectionProtectionAlarmLevel)
        intBackReflectionProtectionAlarmTime = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.intBackReflectionProtectionAlarmTime)
        sinBackReflectionProtectionBackstopAlarmLevel = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.sinBackReflectionProtectionBackstopAlarmLevel)
        intBackReflectionProtectionBackstopAlarmTime = ProtectionReport(LaserConstants.ProtectionReportArrayIndexes.intBackReflectionProtectionBackstopAlarmTime)
	End Sub

	''' <summary>
	''' Reads one control card's version strings. bytCardNumber selects both the card on the server
	''' and the element in each of the six version arrays, so it must be a valid index of all six.
	''' </summary>
	Private Sub ReadControlCardReport(ByVal bytCardNumber As Byte)
		Dim ControlCardReport As Object = Nothing
		Try
			' The laser network ID and card number together identify which card's report is
			' returned.
			ControlCardReport = LaserServerConnection.LaserData.ReadFLCCControlCardReport(bytLaserNetworkIDNumber, bytCardNumber)
		Catch
            ' On failure none of the six version arrays is updated for this card.
            HandleLostServerConnection()
            Return
		End Try
        ' Each array element's strVersion is assigned, so the element at bytCardNumber must
        ' already exist.
        FLCC_Hardware_Rev(bytCardNumber).strVersion = ControlCardReport(LaserConstants.FLCCControlCardReportArrayIndexes.HardwareRev)
        FLCC_DSP_Software(bytCardNumber).strVersion = ControlCardReport(LaserConstants.FLCCControlCardReportArrayIndexes.DSPSoftware)
        FLCC_FPGA_Software(bytCardNumber).strVersion = ControlCardReport(LaserConstants.FLCCControlCardReportArrayIndexes.FPGASoftware)
        FLCC_InterlockPLD1_Software(bytCardNumber).strVersion = ControlCardReport(LaserConstants.FLCCControlCardReportArrayIndexes.InterlockPLD1Software)
        FLCC_InterlockPLD2_Software(bytCardNumber).strVersion = ControlCardReport(LaserConstants.FLCCControlCardReportArrayIndexes.InterlockPLD2Software)
        FLCC_DecodePLD_Software(bytCardNumber).strVersion = ControlCardReport(LaserConstants.FLCCControlCardReportArrayIndexes.DecodePLDSoftware)
	End Sub

	''' <summary>
	''' Same pattern as ReadControlCardReport, but for a modulator card, filling only hardware
	''' revision and PIC firmware for the given card number.
	''' </summary>
	Public Sub ReadModulatorCardReport(ByVal bytCardNumber As Byte)
		Dim ControlCardReport As Object = Nothing
		Try
            ' The local is named ControlCardReport but holds the modulator card report returned
            ' here.
            ControlCardReport = LaserServerConnection.LaserData.ReadFLCMControlCardReport(bytLaserNetworkIDNumber, bytCardNumber)
		Catch
            ' Neither FLCM array is updated when the read fails.
            HandleLostServerConnection()
            Return
		End Try
        ' bytCardNumber must be a valid index of both FLCM_Hardware_Rev and FLCM_PIC_Software.
        FLCM_Hardware_Rev(bytCardNumber).strVersion = ControlCardReport(LaserConstants.FLCMControlCardReportArrayIndexes.HardwareRev)
        FLCM_PIC_Software(bytCardNumber).strVersion = ControlCardReport(LaserConstants.FLCMControlCardReportArrayIndexes.PICFirmware)
	End Sub

	''' <summary>
	''' bytCardNumber indexes both MELRADEX_SoftwareVersion and MELRADEX_SerialNum, so both arrays must cover
	''' it.
	''' </summary>
	Public Sub ReadLaserModuleCardReport(ByVal bytCardNumber As Byte)
		' Receives the late-bound laser module report, whose two elements are copied into the
		' arrays below.
		Dim LaserModuleCardReport As Object = Nothing
		Try
			' Unlike the other card readers, this server call takes the card number as its second
			' argument alongside the network ID.
			LaserModuleCardReport = LaserServerConnection.LaserData.ReadLaserModuleCardReport(bytLaserNetworkIDNumber, bytCardNumber)
		Catch
            ' On failure both MELRADEX arrays keep their earlier values for this card.
            HandleLostServerConnection()
            Return
		End Try
        ' Elements are assigned whole rather than to a strVersion member, unlike the FLCC and FLCM
        ' arrays.
        MELRADEX_SoftwareVersion(bytCardNumber) = LaserModuleCardReport(LaserConstants.LaserModuleReportArrayIndex.SoftwareVersion)
        MELRADEX_SerialNum(bytCardNumber) = LaserModuleCardReport(LaserConstants.LaserModuleReportArrayIndex.SerialNum)
	End Sub
    ''' <summary>
    ''' Returns the server's value converted to Integer, or &amp;HFF (255) if the call throws.
    ''' Callers cannot tell a failure from a real reading of 255.
    ''' </summary>
    Public Function ReadReservedVariableZoneParameter() As Integer

        ' The server value is held as a Double before narrowing.
        Dim db As Double

        Try
            ' No laser network ID is passed here, unlike the report readers.
            db = LaserServerConnection.LaserData.ReadReservedVariableZoneParameter()
        Catch
            ' A failure here does not go through HandleLostServerConnection, so it neither shows
            ' the shutdown message nor closes the form.
            Return &HFF
        End Try
        ' With Option Strict off this narrows by CInt rules, rounding halves to even: 2.5 becomes
        ' 2 and 3.5 becomes 4. A value outside Integer range throws OverflowException, which is
        ' outside the Try.
        Return db
    End Function
	''' <summary>
	''' Shared failure path for every report reader here. It shows the shutdown message once,
	''' records the loss and closes the form. The br latch makes repeated failures from later reads
	''' silent.
	''' </summary>
	Private Sub HandleLostServerConnection()
		'Display an error message and shut FiberView down completely.
		'This error should never arise in normal use, but it can happen if the communications server crashes or is shut down.
		'If the comms server is shut down, FiberView core is also shut down so it is necessary to close all the FiberView forms
		'to prevent some forms from detecting a failed connection and bring up this error message for a second time...
		'First check if this error has already been reported and that we do not already consider the server connection to have been lost.
		If Not br Then
			'Set a state variable to indicate the server connection has been lost.
			br = True
			'Display the error message..
			If MessageBox.Show(My.Resources.FiberViewResource.rs_frmStart_Connection_to_communications_server_has_been_lost_ & System.Environment.NewLine & My.Resources.FiberViewResource.rs_frmStart_FiberView_will_shut_down_, My.Resources.FiberViewResource.rs_frmStart_Server_Connection_Problem, MessageBoxButtons.OK, MessageBoxIcon.Error) = Windows.Forms.DialogResult.OK Then
				'Shut FiberView down.
				'Record that the server connection has been lost.
				booServerConnectionLost = True
				' booServerConnectionLost is set first, so it is already True while the form runs
				' its closing sequence.
				Me.Close()
			End If
		End If
	End Sub

End Class
