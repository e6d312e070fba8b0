' Copies the laser's protection settings and per-modulator diagnostics from the
' FLSCTL2DLL.LaserStatus readings into the shared g_LaserData structure. The two routines are
' independent and only read LaserStatus, so each copies whatever readings it holds at the moment
' of the call. Protection values arrive as scaled integers and are divided by 10, 100 or 1000 on
' the way in. Modulator values are copied without scaling, and only for the modulators whose bit
' is set in a mask.
Option Explicit On


Imports FLCONST2
Imports FLSCTL2.ProtocolController
Imports FLSCTL2.CommsController

Partial Friend Class frmSerialComms
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#Region "Form level global variables"

#End Region

#End Region


#Region "Sub routines and functions"

#Region "Sub UpdateProtectionStatusInformation"
  ' ************************************************************************************************
  '
  ' Name:		        UpdateProtectionStatusInformation
  '
  ' Inputs:       	None
  '
  ' Outputs:      	None
  '
  ' Calls:        	None
  '
  ' Called by:    	ProcessCommand2DResponse
  '
  ' Remarks:      	This routine is called from a number of places. It will update the
  '              	the on screen information of the protection status.
  '
  ' ************************************************************************************************
  Private Sub UpdateProtectionStatusInformation()
    'BurnBack Protection
    If FLSCTL2DLL.LaserStatus.BurnBackProtectionEnabled.varValue = LaserConstants.OnOffStates.ON Then
      ' Only an exact match with OnOffStates.ON sets the flag, so any other reading, including an
      ' unexpected value, leaves protection marked as disabled.
      g_LaserData.booBurnBackProtectionEnabled = True
    Else
      g_LaserData.booBurnBackProtectionEnabled = False
    End If

    ' Sample time and failure count are copied unscaled, while the neighbouring delay and
    ' threshold are divided.
    g_LaserData.intBurnBackProtectionSampleTime = FLSCTL2DLL.LaserStatus.BurnBackProtectionSampleTime.varValue
    ' VB's / operator always divides in floating point, so the fraction is kept; a raw reading of
    ' 2500 becomes 2.5.
    g_LaserData.sinBurnBackProtectionPhaseDelayTime = FLSCTL2DLL.LaserStatus.BurnBackProtectionPhaseDelayTime.varValue / 1000
    ' The threshold is stored in tenths, so a raw 125 becomes 12.5.
    g_LaserData.sinBurnBackProtectionThreshold = FLSCTL2DLL.LaserStatus.BurnBackProtectionThreshold.varValue / 10
    g_LaserData.intBurnBackProtectionFailureCount = FLSCTL2DLL.LaserStatus.BurnBackProtectionFailureCount.varValue
    '******************************************************************************
    'SafeMode Protection
    g_LaserData.intSafeModeRecoveryPulseCount = FLSCTL2DLL.LaserStatus.SafeModeRecoveryPulseCount.varValue
    '******************************************************************************
    'Back Reflection Protection
    If FLSCTL2DLL.LaserStatus.CoreBackReflectionProtectionEnabled.varValue = LaserConstants.OnOffStates.ON Then
      ' The core and CMS back-reflection flags are tested separately and can differ, using the
      ' same rule that anything other than ON means False.
      g_LaserData.booCoreBackReflectionProtectionEnabled = True
    Else
      g_LaserData.booCoreBackReflectionProtectionEnabled = False
    End If

    If FLSCTL2DLL.LaserStatus.CmsBackReflectionProtectionEnabled.varValue = LaserConstants.OnOffStates.ON Then
      g_LaserData.booCmsBackReflectionProtectionEnabled = True
    Else
      g_LaserData.booCmsBackReflectionProtectionEnabled = False
    End If
    ' Limits and levels
    g_LaserData.sinBackReflectionProtectionAbsTempAlarm = _
                                              FLSCTL2DLL.LaserStatus.BackReflectionProtectionAbsTempAlarm.varValue / 10

    ' All four temperature limits share the tenths scaling of the alarm above, so a raw 455
    ' becomes 45.5.
    g_LaserData.sinBackReflectionProtectionAbsTempWarning = _
                                            FLSCTL2DLL.LaserStatus.BackReflectionProtectionAbsTempWarning.varValue / 10

    g_LaserData.sinBackReflectionProtectionDiffTempAlarm = _
                                              FLSCTL2DLL.LaserStatus.BackReflectionProtectionDiffTempAlarm.varValue / 10

    g_LaserData.sinBackReflectionProtectionDiffTempWarning = _
                                            FLSCTL2DLL.LaserStatus.BackReflectionProtectionDiffTempWarning.varValue / 10

    ' Levels use hundredths, so a raw 150 becomes 1.5, whereas the paired times on the next lines
    ' are copied unscaled.
    g_LaserData.sinBackReflectionProtectionWarningLevel = FLSCTL2DLL.LaserStatus.BackReflectionProtectionWarningLevel.varValue / 100
    g_LaserData.intBackReflectionProtectionWarningTime = FLSCTL2DLL.LaserStatus.BackReflectionProtectionWarningTime.varValue
    g_LaserData.sinBackReflectionProtectionAlarmLevel = FLSCTL2DLL.LaserStatus.BackReflectionProtectionAlarmLevel.varValue / 100
    g_LaserData.intBackReflectionProtectionAlarmTime = FLSCTL2DLL.LaserStatus.BackReflectionProtectionAlarmTime.varValue
    ' The backstop alarm level follows the same divide-by-100 rule as the warning and alarm
    ' levels, and its time is again copied as is.
    g_LaserData.sinBackReflectionProtectionBackstopAlarmLevel = FLSCTL2DLL.LaserStatus.BackReflectionProtectionBackstopAlarmLevel.varValue / 100
    g_LaserData.intBackReflectionProtectionBackstopAlarmTime = FLSCTL2DLL.LaserStatus.BackReflectionProtectionBackstopAlarmTime.varValue
  End Sub
#End Region


    ''' <summary>
    ''' Fills the indexed modulator arrays in g_LaserData for slots 1 to 6, choosing the slots from
    ''' the mask that is read first.
    ''' </summary>
    Private Sub UpdateModulatorDiagnostics()
    ' ************************************************************************************************
    '
    ' Name:		        UpdateModulatorDiagnostics
    '
    ' Inputs:       	None
    '
    ' Outputs:      	None
    '
    ' Calls:        	None
    '
    ' Called by:    	Everywhere
    '
    ' Remarks:      	This routine will update the modulator diagnostics screens with the data from
    '            	  the laser.
    '
    ' ************************************************************************************************
    Dim bytMod As Byte

    ' Read before the loop because the loop treats this value as a bitmask of the modulators that
    ' are present, not as a count.
    g_LaserData.HPFLNumberOfModulators = FLSCTL2DLL.LaserStatus.HPFLNumberOfModulators.varValue
    ' Copied straight through and not consulted by the loop below.
    g_LaserData.ExternalModulatorFitted = FLSCTL2DLL.LaserStatus.ExternalModulatorFitted.varValue
      ' Array indices 1 to 6 match the bit positions tested below, so both the LaserStatus arrays
      ' and the g_LaserData arrays must have at least 7 elements.
      For bytMod = 1 To 6

        ' Tests bit bytMod, so bit 0 is never examined; a mask of 6 (binary 110) copies modulators
        ' 1 and 2 only. Slots whose bit is clear are skipped, so they keep whatever values an
        ' earlier call stored.
        If (g_LaserData.HPFLNumberOfModulators And 2 ^ bytMod) > 0 Then
          ' Each field below is copied raw, without the scaling used for the protection values.
          g_LaserData.ModulatorAlarms1(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorAlarms1(bytMod).varValue
          g_LaserData.ModulatorAlarms2(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorAlarms2(bytMod).varValue
          g_LaserData.ModulatorAlarms3(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorAlarms3(bytMod).varValue
          g_LaserData.ModulatorDiodeRunTime(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorDiodeRunTime(bytMod).varValue
          g_LaserData.ModulatorFaultCode(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorFaultCode(bytMod).varValue
          g_LaserData.ModulatorPowerMonitorA(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorPowerMonitorA(bytMod).varValue
          g_LaserData.ModulatorPowerMonitorB(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorPowerMonitorB(bytMod).varValue
          g_LaserData.ModulatorDiodeTrayTemperature(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorDiodeTrayTemperature(bytMod).varValue
          g_LaserData.ModulatorLaserTrayTemperature(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorLaserTrayTemperature(bytMod).varValue
          g_LaserData.ModulatorCMSTemperature(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorCMSTemperature(bytMod).varValue
          g_LaserData.ModulatorSpareTemperature(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorSpareTemperature(bytMod).varValue
          g_LaserData.ModulatorCurrentDemand(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorCurrentDemand(bytMod).varValue
          g_LaserData.ModulatorSupplyMonitor1(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorSupplyMonitor1(bytMod).varValue
          g_LaserData.ModulatorSupplyMonitor2(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorSupplyMonitor2(bytMod).varValue
          g_LaserData.ModulatorFCMSVoltage(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorFCMSVoltage(bytMod).varValue
          g_LaserData.ModulatorAddressSwitch(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorAddressSwitch(bytMod).varValue
          g_LaserData.ModulatorWarnings1(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorWarnings1(bytMod).varValue
          g_LaserData.ModulatorWarnings2(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorWarnings2(bytMod).varValue
          g_LaserData.ModulatorPowerMonitorC(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorPowerMonitorC(bytMod).varValue
          g_LaserData.ModulatorCombinedCurrent(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorCombinedCurrent(bytMod).varValue
          g_LaserData.ModulatorMPCTemperature(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorMPCTemperature(bytMod).varValue
          g_LaserData.ModulatorHumidity(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorHumidity(bytMod).varValue
          g_LaserData.ModulatorMPCRefVoltage(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorMPCRefVoltage(bytMod).varValue
          g_LaserData.ModulatorMPCLinks(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorMPCLinks(bytMod).varValue
          g_LaserData.ModulatorDewPoint(bytMod) = FLSCTL2DLL.LaserStatus.ModulatorDewPoint(bytMod).varValue

          ' Sits inside the loop, so it is rewritten once for every modulator that is present, and
          ' it is not updated at all when none of bits 1 to 6 is set.
          g_LaserData.ModulatorsEnabled = FLSCTL2DLL.LaserStatus.ModulatorEnabled.varValue
        End If
      Next
    End Sub

#End Region
End Class
