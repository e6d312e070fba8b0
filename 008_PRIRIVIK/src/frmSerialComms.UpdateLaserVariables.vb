' Copies one snapshot of the laser controller's status into the shared g_LaserData record, scaling
' raw readings into display units along the way. It also sends any settings the user has changed
' back to the controller. Most settable items hold a demand/actual pair: when they differ, the
' matching LaserMsgs command is sent, actual is set to demand, and intUpdateDelay is loaded with a
' count. Only when that delay is zero is actual reloaded from the status and demand made equal to
' it. Both helper properties hand back the shared status and message objects of FLSCTL2DLL, so
' everything below reads and writes the same controller state.
Option Explicit On

Imports System.Threading
Imports System.Windows.Forms
Imports FLSCTL2.FLSCTL2DLL
Imports FLSCTL2.FLCONST2
Partial Friend Class frmSerialComms
    Inherits System.Windows.Forms.Form
    '******************************************************************************
    '******************************************************************************
    'VARIABLE UPDATING ROUTINES

    ' This piece reaches the controller's status and messages unqualified.
    Private ReadOnly Property LaserStatus() As FLSCTL2.StatusRecords
        Get
            ' Returns the shared status record itself each time, so reads and the flag clearing
            ' further down act on the controller's live status.
            Return FLSCTL2DLL.LaserStatus
        End Get
    End Property
    Private ReadOnly Property LaserMsgs() As FLSCTL2.BuildLaserMsgs
        Get
            ' Returns the shared message builder; every Set call below goes through this object.
            Return FLSCTL2DLL.LaserMsgs
        End Get
    End Property

    ''' <summary>
    ''' Runs as one pass over the status. The order matters: command sections send before they read
    ''' back, and UpdateProcessCycleInformation runs only after the cycle values of this pass are
    ''' stored.
    ''' </summary>
    Public Sub UpdateLaserVariables()
        ' A Byte counter serves the modulator loop and the 0 to 50 parameter set loop; both bounds
        ' fit within 255.
        Dim byLoop As Byte
        ' A Short counter serves the diode segment loop and the trial period loop.
        Dim intLoop As Short

        'update the alarm number and warnings numbers list
        g_LaserData.intAlarmNumber = CType(LaserStatus.AlarmNumber.varValue, String)
        ' The warning count is stored apart from the warning list, which may arrive in a different
        ' form.
        g_LaserData.intNumberOfWarnings = CType(LaserStatus.NumberOfWarnings.varValue, Short)
        ' The warning list can arrive as text or as a number. Text is copied as is and a numeric 0
        ' clears the list. Any other number leaves the previous list unchanged.
        If LaserStatus.WarningNumbers.varValue.GetType Is GetType(String) Then
            g_LaserData.strWarningNumbers = CType(LaserStatus.WarningNumbers.varValue, String)
        ElseIf LaserStatus.WarningNumbers.varValue = 0 Then
            g_LaserData.strWarningNumbers = ""
        End If


        'update the laser power and energy data
        If g_LaserData.byLaserStyle = &H81 And g_LaserData.FLCC_DSP_Software(1).strVersion <> "HDSP 8A2" Then '(legacy 8A2 version of DSP software)
            g_LaserData.intLaserPower = CType(LaserStatus.LaserPower.varValue, Single)
        Else
            g_LaserData.intLaserPower = CType(LaserStatus.LaserPower.varValue / 10, Single)
        End If

        ' Energy readings are divided by 1000, so a raw 2500 is stored as 2.5.
        g_LaserData.sfLaserEnergy1 = CType(LaserStatus.LaserEnergy1.varValue / 1000, Single)
        g_LaserData.sfLaserEnergy2 = CType(LaserStatus.LaserEnergy2.varValue / 1000, Single)

        'update the laser temps
        If g_LaserData.byLaserStyle = &H82 Then
            g_LaserData.Optics1Temp = CType(LaserStatus.Optics1Temp.varValue / 10, Single)
            g_LaserData.Optics1HighAlarmLimit = CType(LaserStatus.Optics1HighAlarmLimit.varValue / 10, Single)
            g_LaserData.Optics1HighWarningLimit = CType(LaserStatus.Optics1HighWarningLimit.varValue / 10, Single)


            g_LaserData.Optics2Temp = CType(LaserStatus.Optics2Temp.varValue / 10, Single)
            g_LaserData.Optics2HighAlarmLimit = CType(LaserStatus.Optics2HighAlarmLimit.varValue / 10, Single)
            g_LaserData.Optics2HighWarningLimit = CType(LaserStatus.Optics2HighWarningLimit.varValue / 10, Single)

            g_LaserData.PumpsTemp = CType(LaserStatus.PumpsTemp.varValue / 10, Single)
            g_LaserData.PumpsHighAlarmLimit = CType(LaserStatus.PumpsHighAlarmLimit.varValue / 10, Single)
            g_LaserData.PumpsHighWarningLimit = CType(LaserStatus.PumpsHighWarningLimit.varValue / 10, Single)

            g_LaserData.AmbientTemp = CType(LaserStatus.AmbientTemp.varValue / 10, Single)
            g_LaserData.AmbientHighAlarmLimit = CType(LaserStatus.AmbientHighAlarmLimit.varValue / 10, Single)
            g_LaserData.AmbientHighWarningLimit = CType(LaserStatus.AmbientHighWarningLimit.varValue / 10, Single)
            ' Only the ambient zone carries low alarm and warning limits; the other zones have
            ' high limits only.
            g_LaserData.AmbientLowAlarmLimit = CType(LaserStatus.AmbientLowAlarmLimit.varValue / 10, Single)
            g_LaserData.AmbientLowWarningLimit = CType(LaserStatus.AmbientLowWarningLimit.varValue / 10, Single)
        Else
            g_LaserData.sfCaseTemperature = CType(LaserStatus.CaseTemperature.varValue / 10, Single)
            g_LaserData.sfCMSTemperature = CType(LaserStatus.CMSTemperature.varValue / 10, Single)
            g_LaserData.sfSpareTemperature = CType(LaserStatus.SpareTemperature.varValue / 10, Single)
        End If


        'update The power calibration offsets and factors
        g_LaserData.ReservedVariableParamValue = LaserStatus.ReservedVariableParamValue
        ' Calibration factor and offset are divided by 10, but the monitor gain and the
        ' temperature compensation values below are copied unscaled.
        g_LaserData.PowerCalibrationFactor = LaserStatus.PowerCalibrationFactor / 10
        g_LaserData.PowerCalibrationOffset = LaserStatus.PowerCalibrationOffset / 10
        g_LaserData.PowerMonitorGain = LaserStatus.PowerMonitorGain
        g_LaserData.PowerMonitorOffset = LaserStatus.PowerMonitorOffset / 10

        'update the temperature compensations
        g_LaserData.TemperatureCompensationGain = LaserStatus.TemperatureCompensationGain
        g_LaserData.TemperatureCompensationSetpoint = LaserStatus.TemperatureCompensationSetpoint
        g_LaserData.TemperatureCompensationFourTemps = LaserStatus.TemperatureCompensationFourTemps


        'is this the highest temp?
        g_LaserData.HighestTemp = LaserStatus.HighestTemp

        'convert Time to seconds
        g_LaserData.douLaserRunSeconds = LaserStatus.LaserOnTime.varValue * 60

        'TOTAL LASER RUN TIME
        g_LaserData.douSystemOnTime = CType(LaserStatus.SystemOnTime.varValue, Double)
        g_LaserData.douLaserOnTime = CType(LaserStatus.LaserOnTime.varValue, Double)

        'diode on time update
        g_LaserData.sinDiodeOnTimeSegmentResolution = CType(LaserStatus.DiodeOnTimeSegmentResolution.varValue / 100, Single)
        g_LaserData.intDiodeOnTimeSegmentCount = CType(LaserStatus.DiodeOnTimeSegmentCount.varValue, Short)
        ' The segment array is filled from index 1 up to the reported count. A count of 0 skips
        ' the loop and leaves any older entries in place.
        For intLoop = 1 To g_LaserData.intDiodeOnTimeSegmentCount
            g_LaserData.douDiodeOnTimes(intLoop) = CType(LaserStatus.DiodeOnTimes(intLoop).varValue, Double)
        Next

        'diode life update
        g_LaserData.sfDiodeLifeRemaining = CType(LaserStatus.DiodeLifeRemaining.varValue, Single)


        'update the diode parameters section
        For byLoop = 1 To CType(g_LaserData.intNumberOfModulators, Byte)
            g_LaserData.sfDiodeTemperatureHiAlarmLimit(byLoop) = CType(LaserStatus.DiodeTemperatureHiAlarmLimit(byLoop).varValue / 10, Single)
            g_LaserData.sfDiodeTemperatureHiWarningLimit(byLoop) = CType(LaserStatus.DiodeTemperatureHiWarningLimit(byLoop).varValue / 10, Single)
            g_LaserData.sfDiodeCurrent(byLoop) = CType(LaserStatus.DiodeCurrent(byLoop).varValue, Single)
            g_LaserData.sfDiodeTemperature(byLoop) = CType(LaserStatus.DiodeTemperature(byLoop).varValue, Single)
            ' The four modulator flags are converted to Boolean, so any nonzero status value reads
            ' as True.
            g_LaserData.booModulatorEnabledState(byLoop) = CType(LaserStatus.ModulatorEnabledState(byLoop).varValue, Boolean)
            g_LaserData.booModulatorMeanPowerTrip(byLoop) = CType(LaserStatus.ModulatorMeanPowerTrip(byLoop).varValue, Boolean)
            g_LaserData.booModulatorEarthTrip(byLoop) = CType(LaserStatus.ModulatorEarthTrip(byLoop).varValue, Boolean)
            g_LaserData.booModulatorOverTemperature(byLoop) = CType(LaserStatus.ModulatorOverTemperature(byLoop).varValue, Boolean)
            g_LaserData.intModulatorAddress(byLoop) = CType(LaserStatus.ModulatorAddress(byLoop).varValue, Short)
        Next

        'update the laser on off status booleans
        Dim varLaserState As Object
        ' The state is kept as Object, so the comparisons below are late bound. A value of 3 means
        ' on, 0 off, 2 standby and 1 starting up.
        varLaserState = LaserStatus.LaserState.varValue
        ' A command is sent only for a pending True request. A pending False demand sends nothing
        ' and is simply overwritten by the status once the delay is zero.
        If (g_LaserData.booLaserOn.varDemand <> g_LaserData.booLaserOn.varActual) _
        And (g_LaserData.booLaserOn.varDemand = True) Then 'the laser has been asked to turn on
            LaserMsgs.SetLaserOn()
            g_LaserData.booLaserOn.varActual = g_LaserData.booLaserOn.varDemand
            ' The on request holds off the read-back for 4, while off and standby use 2. While the
            ' delay is nonzero, the status check below is skipped, so the request is not undone by
            ' a status read before the change.
            g_LaserData.booLaserOn.intUpdateDelay = 4
        End If
        ' With no delay pending, the on flag follows the reported state, and demand is reset to
        ' match so no stale request remains.
        If (varLaserState <> 3) And (g_LaserData.booLaserOn.intUpdateDelay = 0) Then
            g_LaserData.booLaserOn.varActual = False
            g_LaserData.booLaserOn.varDemand = g_LaserData.booLaserOn.varActual
        ElseIf (varLaserState = 3) And (g_LaserData.booLaserOn.intUpdateDelay = 0) Then
            g_LaserData.booLaserOn.varActual = True
            g_LaserData.booLaserOn.varDemand = g_LaserData.booLaserOn.varActual
        End If
        '***
        If (g_LaserData.booLaserOff.varDemand <> g_LaserData.booLaserOff.varActual) _
        And (g_LaserData.booLaserOff.varDemand = True) Then
            ' Each of the three mode flags is handled the same way, each against its own state
            ' value. As a result, at most one of on, off and standby is True after a read-back.
            LaserMsgs.SetLaserOff()
            g_LaserData.booLaserOff.varActual = g_LaserData.booLaserOff.varDemand
            g_LaserData.booLaserOff.intUpdateDelay = 2
        End If
        ' Any state other than 0, including 1 while starting up, clears the off flag.
        If (varLaserState <> 0) And (g_LaserData.booLaserOff.intUpdateDelay = 0) Then
            g_LaserData.booLaserOff.varActual = False
            g_LaserData.booLaserOff.varDemand = g_LaserData.booLaserOff.varActual
        ElseIf (varLaserState = 0) And (g_LaserData.booLaserOff.intUpdateDelay = 0) Then
            g_LaserData.booLaserOff.varActual = True
            g_LaserData.booLaserOff.varDemand = g_LaserData.booLaserOff.varActual
        End If
        '***
        If (g_LaserData.booLaserInStandby.varDemand <> g_LaserData.booLaserInStandby.varActual) _
         And (g_LaserData.booLaserInStandby.varDemand = True) Then
            LaserMsgs.SetLaserStandby()
            g_LaserData.booLaserInStandby.varActual = g_LaserData.booLaserInStandby.varDemand
            g_LaserData.booLaserInStandby.intUpdateDelay = 2
        End If
        ' Standby is True only for state 2.
        If (varLaserState <> 2) And (g_LaserData.booLaserInStandby.intUpdateDelay = 0) Then
            g_LaserData.booLaserInStandby.varActual = False
            g_LaserData.booLaserInStandby.varDemand = g_LaserData.booLaserInStandby.varActual
        ElseIf (varLaserState = 2) And (g_LaserData.booLaserInStandby.intUpdateDelay = 0) Then
            g_LaserData.booLaserInStandby.varActual = True
            g_LaserData.booLaserInStandby.varDemand = g_LaserData.booLaserInStandby.varActual
        End If
        '***
        If varLaserState = 1 Then 'laser is in the process of turning on
            g_LaserData.booLaserStartup = True 'laser is in the process of turning on
        Else
            g_LaserData.booLaserStartup = False 'laser is fully on or fully off
        End If

        'update the burst mode settings
        If g_LaserData.intBurstModeSetting.varActual <> g_LaserData.intBurstModeSetting.varDemand Then
            ' The burst mode setting is written as a variable parameter of the laser control zone,
            ' instance 1. The demand is widened to Integer for the call.
            LaserMsgs.SetVariableZoneParameter(FLCONST2.LaserConstants.LaserControlZones.LaserControl, CType(1, Byte), FLCONST2.LaserConstants.VariableZoneParameters.ZB_LaserControlBurstModeSetting, CType(g_LaserData.intBurstModeSetting.varDemand, Integer))
            g_LaserData.intBurstModeSetting.varActual = g_LaserData.intBurstModeSetting.varDemand
            g_LaserData.intBurstModeSetting.intUpdateDelay = 2
        End If
        ' With the delay at zero, the controller's burst setting replaces any local value.
        If g_LaserData.intBurstModeSetting.intUpdateDelay = 0 Then
            g_LaserData.intBurstModeSetting.varActual = LaserStatus.BurstModeSetting.varValue
            g_LaserData.intBurstModeSetting.varDemand = g_LaserData.intBurstModeSetting.varActual
        End If
        '***
        If g_LaserData.intBurstModeRequiredDuration.varActual <> g_LaserData.intBurstModeRequiredDuration.varDemand Then
            ' The required duration is sent as the burst cycle parameter of the same zone and
            ' instance.
            LaserMsgs.SetVariableZoneParameter(FLCONST2.LaserConstants.LaserControlZones.LaserControl, CType(1, Byte), FLCONST2.LaserConstants.VariableZoneParameters.ZB_LaserControlBurstModeCycles, CType(g_LaserData.intBurstModeRequiredDuration.varDemand, Integer))
            g_LaserData.intBurstModeRequiredDuration.varActual = g_LaserData.intBurstModeRequiredDuration.varDemand
            g_LaserData.intBurstModeRequiredDuration.intUpdateDelay = 2
        End If
        If g_LaserData.intBurstModeRequiredDuration.intUpdateDelay = 0 Then
            g_LaserData.intBurstModeRequiredDuration.varActual = LaserStatus.BurstModeRequiredDuration.varValue
            g_LaserData.intBurstModeRequiredDuration.varDemand = g_LaserData.intBurstModeRequiredDuration.varActual
        End If
        ' The elapsed duration is read only. It is refreshed every pass without any demand
        ' handling.
        g_LaserData.intBurstModeElapsedDuration = CType(LaserStatus.BurstModeElapsedDuration.varValue, Short)

        'solenoid section
        If g_LaserData.booSolenoidFitted = True Then
            g_LaserData.intCurrentSolenoidSetPoint = CType(LaserStatus.SolenoidSetPoint.varValue, Short)
            g_LaserData.booCurrentSolenoidState = CType(LaserStatus.SolenoidState.varValue, Boolean)
            If g_LaserData.intSolenoidSetPoint.varActual <> g_LaserData.intSolenoidSetPoint.varDemand Then
                ' The first argument selects what is written: 2 sends a set point and 1 sends an
                ' on/off state. Both act on the solenoid in intSolenoidSelected.
                LaserMsgs.SetSolenoidState(CType(2, Short), g_LaserData.intSolenoidSelected, CType(g_LaserData.intSolenoidSetPoint.varDemand, Short))
                g_LaserData.intSolenoidSetPoint.varActual = g_LaserData.intSolenoidSetPoint.varDemand
            End If
            If g_LaserData.booSolenoidState.varActual <> g_LaserData.booSolenoidState.varDemand Then
                ' Converting the Boolean demand to Short gives -1 for True and 0 for False.
                LaserMsgs.SetSolenoidState(CType(1, Short), g_LaserData.intSolenoidSelected, CType(g_LaserData.booSolenoidState.varDemand, Short))
                g_LaserData.booSolenoidState.varActual = g_LaserData.booSolenoidState.varDemand
            End If
        End If

        'shutter section
        If (g_LaserData.byLaserStyle = &H1) Or (g_LaserData.byLaserStyle = &H3) Or (g_LaserData.byLaserStyle = &H81) Then
            'version 1 lasers
            'shutter section
            If g_LaserData.intActivateShutters.varActual <> g_LaserData.intActivateShutters.varDemand Then
                LaserMsgs.SetShutterOpenState(CType(g_LaserData.intActivateShutters.varDemand, Short))
                g_LaserData.intActivateShutters.varActual = g_LaserData.intActivateShutters.varDemand
            End If
            If g_LaserData.intShuttersToRemote.varActual <> g_LaserData.intShuttersToRemote.varDemand Then
                LaserMsgs.SetShutterRemoteState(CType(g_LaserData.intShuttersToRemote.varDemand, Short))
                g_LaserData.intShuttersToRemote.varActual = g_LaserData.intShuttersToRemote.varDemand
            End If
            If g_LaserData.intEnableShutters.varActual <> g_LaserData.intEnableShutters.varDemand Then
                LaserMsgs.SetShutterEnabledState(CType(g_LaserData.intEnableShutters.varDemand, Short))
                g_LaserData.intEnableShutters.varActual = g_LaserData.intEnableShutters.varDemand
            End If
            ' The shutter count applies to styles 1 and 3 only and is written for the shutter in
            ' intSelectedShutter.
            If (g_LaserData.shutterCount.varActual <> g_LaserData.shutterCount.varDemand) And (g_LaserData.byLaserStyle <> &H81) Then
                LaserMsgs.SetShutterCount(g_LaserData.intSelectedShutter, CType(g_LaserData.shutterCount.varDemand, Integer))
                g_LaserData.shutterCount.varActual = g_LaserData.shutterCount.varDemand
            End If
        End If

        'update the internal pointing laser section
        If g_LaserData.PointingDiodeOn.varActual <> g_LaserData.PointingDiodeOn.varDemand Then
            'laser on/off...the laser has changed since I last read it - set it!
            If g_LaserData.PointingDiodeOn.varDemand = True Then
                ' On is sent as 255 and off as 0.
                LaserMsgs.SetPointingDiodeState(255)
            Else
                LaserMsgs.SetPointingDiodeState(0)
            End If
            g_LaserData.PointingDiodeOn.varActual = g_LaserData.PointingDiodeOn.varDemand
            ' A delay of 10 holds off the read-back below. Once it is zero, any nonzero status
            ' value means on.
            g_LaserData.PointingDiodeOn.intUpdateDelay = 10
        End If
        If g_LaserData.PointingDiodeOn.intUpdateDelay = 0 Then
            If LaserStatus.PointingDiodeOn.varValue = 0 Then
                g_LaserData.PointingDiodeOn.varActual = False
            Else
                g_LaserData.PointingDiodeOn.varActual = True
            End If
            g_LaserData.PointingDiodeOn.varDemand = g_LaserData.PointingDiodeOn.varActual
        End If
        If g_LaserData.byPointingDiodeBrightness.varActual <> g_LaserData.byPointingDiodeBrightness.varDemand Then
            ' Brightness is narrowed to Byte before sending, so the demand must lie within 0 to
            ' 255.
            LaserMsgs.SetPointingDiodeBrightness(CType(g_LaserData.byPointingDiodeBrightness.varDemand, Byte))
            g_LaserData.byPointingDiodeBrightness.varActual = g_LaserData.byPointingDiodeBrightness.varDemand
            g_LaserData.byPointingDiodeBrightness.intUpdateDelay = 2
        End If
        If g_LaserData.byPointingDiodeBrightness.intUpdateDelay = 0 Then
            ' After a 2-count delay, the reported brightness replaces both actual and demand.
            g_LaserData.byPointingDiodeBrightness.varActual = LaserStatus.PointingDiodeBrightness.varValue
            g_LaserData.byPointingDiodeBrightness.varDemand = g_LaserData.byPointingDiodeBrightness.varActual
        End If

        'update the remote control onoff section
        If g_LaserData.booRemoteControlOn.varActual <> g_LaserData.booRemoteControlOn.varDemand Then
            'laser on/off...the laser has changed since I last read it - set it!
            If g_LaserData.booRemoteControlOn.varDemand = True Then
                ' Remote control follows the same 255/0 encoding and 10-count delay as the
                ' pointing diode. Its read-back treats any nonzero control mode as on.
                LaserMsgs.SetControlMode(255)
            Else
                LaserMsgs.SetControlMode(0)
            End If
            g_LaserData.booRemoteControlOn.varActual = g_LaserData.booRemoteControlOn.varDemand
            g_LaserData.booRemoteControlOn.intUpdateDelay = 10
        End If
        If g_LaserData.booRemoteControlOn.intUpdateDelay = 0 Then
            If LaserStatus.ControlMode.varValue = 0 Then
                g_LaserData.booRemoteControlOn.varActual = False
            Else
                g_LaserData.booRemoteControlOn.varActual = True
            End If
            g_LaserData.booRemoteControlOn.varDemand = g_LaserData.booRemoteControlOn.varActual
        End If

        'update the processing mode section
        If g_LaserData.intProcessingMode.varActual <> g_LaserData.intProcessingMode.varDemand Then
            ' Any demand other than ParameterIncycleMode is sent as ProcessCycleMode. The
            ' read-back below folds the status into the same two values the same way.
            If g_LaserData.intProcessingMode.varDemand = FLCONST2.LaserConstants.ProcessingMode.ParameterIncycleMode Then
                LaserMsgs.SetProcessingMode(FLCONST2.LaserConstants.ProcessingMode.ParameterIncycleMode)
            Else
                LaserMsgs.SetProcessingMode(FLCONST2.LaserConstants.ProcessingMode.ProcessCycleMode)
            End If
            g_LaserData.intProcessingMode.varActual = g_LaserData.intProcessingMode.varDemand
            g_LaserData.intProcessingMode.intUpdateDelay = 5
        End If
        If g_LaserData.intProcessingMode.intUpdateDelay = 0 Then
            If LaserStatus.ProcessingMode.varValue = FLCONST2.LaserConstants.ProcessingMode.ParameterIncycleMode Then
                g_LaserData.intProcessingMode.varActual = FLCONST2.LaserConstants.ProcessingMode.ParameterIncycleMode
            Else
                g_LaserData.intProcessingMode.varActual = FLCONST2.LaserConstants.ProcessingMode.ProcessCycleMode
            End If
            g_LaserData.intProcessingMode.varDemand = g_LaserData.intProcessingMode.varActual
        End If

        'update the global parameter set section
        If g_LaserData.intActiveParameterSetNumber.varActual <> g_LaserData.intActiveParameterSetNumber.varDemand Then
            ' Selecting the active parameter set is a variable zone write. A delay of 5 keeps the
            ' old set number from coming back before the controller reports the change.
            LaserMsgs.SetVariableZoneParameter(FLCONST2.LaserConstants.LaserControlZones.LaserControl, CType(1, Byte), FLCONST2.LaserConstants.VariableZoneParameters.ZB_LaserControlActiveParameterSet, CType(g_LaserData.intActiveParameterSetNumber.varDemand, Integer))

            g_LaserData.intActiveParameterSetNumber.varActual = g_LaserData.intActiveParameterSetNumber.varDemand
            g_LaserData.intActiveParameterSetNumber.intUpdateDelay = 5
        End If
        If g_LaserData.intActiveParameterSetNumber.intUpdateDelay = 0 Then
            g_LaserData.intActiveParameterSetNumber.varActual = LaserStatus.ActiveParameterSet.varValue
            g_LaserData.intActiveParameterSetNumber.varDemand = g_LaserData.intActiveParameterSetNumber.varActual
        End If

        'updating of the parameter sets themselves
        For byLoop = 0 To 50
            If LaserStatus.ParamSetReadReceived(byLoop) = True Then
                UpdateLaserParameterSet(byLoop)
                LaserStatus.ParamSetReadReceived(byLoop) = False
            End If
        Next

        'update the ACTIVE LASER PROCESS CYCLE NUMBER
        If g_LaserData.intActiveProcessCycleNumber.varActual <> g_LaserData.intActiveProcessCycleNumber.varDemand Then
            ' The active process cycle number uses the same zone write and 5-count delay as the
            ' parameter set above.
            LaserMsgs.SetVariableZoneParameter(FLCONST2.LaserConstants.LaserControlZones.LaserControl, CType(1, Byte), FLCONST2.LaserConstants.VariableZoneParameters.ZB_LaserControlActiveProcessCycleNumber, CType(g_LaserData.intActiveProcessCycleNumber.varDemand, Integer))
            g_LaserData.intActiveProcessCycleNumber.varActual = g_LaserData.intActiveProcessCycleNumber.varDemand
            g_LaserData.intActiveProcessCycleNumber.intUpdateDelay = 5
        End If
        If g_LaserData.intActiveProcessCycleNumber.intUpdateDelay = 0 Then
            g_LaserData.intActiveProcessCycleNumber.varActual = LaserStatus.ActiveProcessCycle.varValue
            g_LaserData.intActiveProcessCycleNumber.varDemand = g_LaserData.intActiveProcessCycleNumber.varActual
        End If

        'update the process cycle section
        If g_LaserData.booProcessCycleActiveState.varActual <> g_LaserData.booProcessCycleActiveState.varDemand Then
            ' A change in active state becomes a start or stop command, with a delay of 10 before
            ' the status may replace it.
            If g_LaserData.booProcessCycleActiveState.varDemand = FLCONST2.LaserConstants.OnOffStates.ON_STATE Then
                LaserMsgs.ControlProcessCycle(FLCONST2.LaserConstants.ProcessCycleControlStates.StartProcessCycle)
            Else
                LaserMsgs.ControlProcessCycle(FLCONST2.LaserConstants.ProcessCycleControlStates.StopProcessCycle)
            End If
            g_LaserData.booProcessCycleActiveState.varActual = g_LaserData.booProcessCycleActiveState.varDemand
            g_LaserData.booProcessCycleActiveState.intUpdateDelay = 10
        End If
        If g_LaserData.booProcessCycleActiveState.intUpdateDelay = 0 Then
            If LaserStatus.ProcessCycleActiveState.varValue = FLCONST2.LaserConstants.OnOffStates.ON_STATE Then
                g_LaserData.booProcessCycleActiveState.varActual = FLCONST2.LaserConstants.OnOffStates.ON_STATE
            Else
                g_LaserData.booProcessCycleActiveState.varActual = FLCONST2.LaserConstants.OnOffStates.OFF_STATE
            End If
            g_LaserData.booProcessCycleActiveState.varDemand = g_LaserData.booProcessCycleActiveState.varActual
        End If
        If g_LaserData.booProcessCycleWaitState.varActual <> g_LaserData.booProcessCycleWaitState.varDemand Then
            ' Only an ON to OFF change of the wait state sends a command (PCWSLow). An OFF to ON
            ' change just updates the local pair and the delay.
            If (g_LaserData.booProcessCycleWaitState.varActual = FLCONST2.LaserConstants.OnOffStates.ON_STATE) And (g_LaserData.booProcessCycleWaitState.varDemand = FLCONST2.LaserConstants.OnOffStates.OFF_STATE) Then
                'we have been told that the PCWS switch has gone off by the comms layer keep the laser and this software in sync!
                LaserMsgs.ControlProcessCycle(FLCONST2.LaserConstants.ProcessCycleControlStates.PCWSLow)
            End If
            g_LaserData.booProcessCycleWaitState.varActual = g_LaserData.booProcessCycleWaitState.varDemand
            g_LaserData.booProcessCycleWaitState.intUpdateDelay = 10
        End If
        If g_LaserData.booProcessCycleWaitState.intUpdateDelay = 0 Then
            If LaserStatus.ProcessCycleWaitState.varValue = FLCONST2.LaserConstants.OnOffStates.ON_STATE Then
                g_LaserData.booProcessCycleWaitState.varActual = FLCONST2.LaserConstants.OnOffStates.ON_STATE
            Else
                g_LaserData.booProcessCycleWaitState.varActual = FLCONST2.LaserConstants.OnOffStates.OFF_STATE
            End If
            g_LaserData.booProcessCycleWaitState.varDemand = g_LaserData.booProcessCycleWaitState.varActual
        End If
        ' The step number is read before UpdateProcessCycleInformation, which then runs with this
        ' pass's cycle state, cycle number and step.
        g_LaserData.intProcessCycleActiveStepNumber = CType(LaserStatus.ProcessCycleActiveStepNumber.varValue, Short)
        UpdateProcessCycleInformation()

        'update fan speed
        g_LaserData.byFanSpeedActual = CType(LaserStatus.FanSpeedActual.varValue, Single)
        g_LaserData.byFanSpeedRpm = CType(LaserStatus.FanSpeedRPM.varValue, Single)
        g_LaserData.sinMaxFanSpeedTemperature = CType(LaserStatus.MaxFanSpeedTemperature.varValue / 10, Single)
        g_LaserData.sinMinFanSpeedTemperature = CType(LaserStatus.MinFanSpeedTemperature.varValue / 10, Single)
        g_LaserData.intFanRunOnTime = CType(LaserStatus.FanRunOnTime.varValue, Short)

        'update comsstate
        If g_LaserData.PrimaryComsState.varActual <> g_LaserData.PrimaryComsState.varDemand Then
            ' The coms state is written as a discrete Byte parameter of the laser control zone,
            ' instance 1. No status read-back follows in this method for this pair or the lock
            ' pair, so actual keeps the value sent.
            LaserMsgs.SetDiscreteZoneParameter(FLCONST2.LaserConstants.LaserControlZones.LaserControl, CType(1, Byte), FLCONST2.LaserConstants.DiscreteZoneParameters.DB_LaserControlPrimaryComsState, CType(g_LaserData.PrimaryComsState.varDemand, Byte))
            g_LaserData.PrimaryComsState.varActual = g_LaserData.PrimaryComsState.varDemand
            g_LaserData.PrimaryComsState.intUpdateDelay = 5
        End If
        'update lock state
        If g_LaserData.PrimaryLockState.varActual <> g_LaserData.PrimaryLockState.varDemand Then
            ' The lock state uses the same discrete zone write and a delay of 5.
            LaserMsgs.SetDiscreteZoneParameter(FLCONST2.LaserConstants.LaserControlZones.LaserControl, CType(1, Byte), FLCONST2.LaserConstants.DiscreteZoneParameters.DB_LaserControlPrimaryLockState, CType(g_LaserData.PrimaryLockState.varDemand, Byte))
            g_LaserData.PrimaryLockState.varActual = g_LaserData.PrimaryLockState.varDemand
            g_LaserData.PrimaryLockState.intUpdateDelay = 5
        End If

        '******************************************************************************
        'VERSION 6 Updates
        'update timeout state
        g_LaserData.PointingDiodeTimeoutState.varActual = LaserStatus.PointingDiodeTimeoutDisableState.varValue
        'update psu enable state
        g_LaserData.PsuEnableState.varActual = LaserStatus.PsuEnableState.varValue
        ' The four octets are stored in positions 1 to 4, each narrowed to Byte.
        g_LaserData.LastPrimaryIPAddress(1) = CType(LaserStatus.LastPrimaryIPAddress(1).varValue, Byte)
        g_LaserData.LastPrimaryIPAddress(2) = CType(LaserStatus.LastPrimaryIPAddress(2).varValue, Byte)
        g_LaserData.LastPrimaryIPAddress(3) = CType(LaserStatus.LastPrimaryIPAddress(3).varValue, Byte)
        g_LaserData.LastPrimaryIPAddress(4) = CType(LaserStatus.LastPrimaryIPAddress(4).varValue, Byte)
        g_LaserData.PrimaryCOMSStatus = CType(LaserStatus.PrimaryCOMSStatus.varValue, Byte)
        '******************************************************************************

        '******************************************************************************
        'SISU (20) Updates
        If g_LaserData.byLaserStyle = &H81 Then
            ' These pierce detection, low power, simmer and trial values are read only for style
            ' &H81.
            g_LaserData.RedPower_PierceDetectThresh = CType(LaserStatus.RedPower_PierceDetectThresh.varValue, Double)
            g_LaserData.RedPower_PierceSampleTime = CType(LaserStatus.RedPower_PierceSampleTime.varValue, Integer)
            g_LaserData.RedPower_PierceTimeoutPeriod = CType(LaserStatus.RedPower_PierceTimeoutPeriod.varValue, Integer)

            g_LaserData.LowPowerModeEnabled = CType(LaserStatus.LowPowerModeEnabled.varValue, Byte)
            g_LaserData.LowPowerModeModuleIds = LaserStatus.LowPowerModeModuleIds
            g_LaserData.TempCompEnabled = CType(LaserStatus.TempCompEnabled.varValue, Byte)
            g_LaserData.SimmerLevel = CType(LaserStatus.SimmerLevel.varValue, Byte)
            g_LaserData.SimmerLevelMem = CType(LaserStatus.SimmerLevelMem.varValue, String)

            ' A pending trial period request is not sent from here. Both values are reset to 0,
            ' which clears the request locally.
            If g_LaserData.ReadTrialPeriodState.varActual <> g_LaserData.ReadTrialPeriodState.varDemand Then
                ''sorted in updatesequencer...don't want to access the comms from the GUI!
                g_LaserData.ReadTrialPeriodState.varDemand = 0
                g_LaserData.ReadTrialPeriodState.varActual = g_LaserData.ReadTrialPeriodState.varDemand
            End If

            ' Twelve trial period values, 0 to 11, are stored through g_LaserData's default
            ' indexer, each narrowed to Byte.
            For intLoop = 0 To 11
                g_LaserData(intLoop) = CType(LaserStatus.TrialPeriodParameters(intLoop).varValue, Byte)
            Next
        ElseIf g_LaserData.byLaserStyle = &H82 Then
            ' Style &H82 reads only the temperature compensation and simmer values from this
            ' block.
            g_LaserData.TempCompEnabled = CType(LaserStatus.TempCompEnabled.varValue, Byte)
            g_LaserData.SimmerLevel = CType(LaserStatus.SimmerLevel.varValue, Byte)
            g_LaserData.SimmerLevelMem = CType(LaserStatus.SimmerLevelMem.varValue, String)
        End If
        '******************************************************************************

        '******************************************************************************
        'V9.0 updates
        g_LaserData.SafeRecoveryStatus = LaserStatus.SafeRecoveryStatus.varValue
        '******************************************************************************
    End Sub

End Class
