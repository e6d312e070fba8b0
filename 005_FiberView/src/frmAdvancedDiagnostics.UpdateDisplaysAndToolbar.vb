' Refreshes the advanced diagnostics panels (fan cooling, burn-back protection, back-reflection
' protection, diode calibration, run timers, monitor channels and alarm limits) from shared laser
' settings and from live data on frmStart.LaserServerConnection, and handles the toolbar. Most
' update routines only copy values into labels, after scaling and formatting them.
' updateMonitorDisplay first asks frmStart to read the memory block, then passes the first
' thirteen values to trackers and labels and adds them to rolling history lists. The thirty-second
' timer queues a run-timer read and then rebuilds the run-times list. Toolbar clicks do not change
' forms themselves; each one only records a form request in eRequiredForm and
' booSwitchFormRequest.
Imports FLCONST2

Partial Public Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One Tracker per monitor channel; channel n shows sinMemoryBlockReadData(n - 1). All thirteen
    ''' must hold Tracker instances before updateMonitorDisplay runs for any laser style other than
    ''' Jeti or modulator-only, because it sets Value on each one without a check.
    ''' </summary>
    Private MonitorChannel1Graph, _
         MonitorChannel2Graph, _
         MonitorChannel3Graph, _
         MonitorChannel4Graph, _
         MonitorChannel5Graph, _
         MonitorChannel6Graph, _
         MonitorChannel7Graph, _
         MonitorChannel8Graph, _
         MonitorChannel9Graph, _
         MonitorChannel10Graph, _
         MonitorChannel11Graph, _
         MonitorChannel12Graph, _
         MonitorChannel13Graph As Tracker



    ''' <summary>
    ''' Does nothing when fan cooling is not supported, so the labels keep their earlier text. When
    ''' a fan is fitted it shows the fan temperature limits and run-on time, then shows or hides the
    ''' manual fan controls depending on whether the laser is on.
    ''' </summary>
    Private Sub UpdateCoolingDisplay()
        If clsLaserSpec.booFanCoolingSupported Then
            If clsLaserSpec.booFanFitted Then

                ' Fan cooling system present
                labFanVal.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labFanVal_T_Fitted

                'Update Fan settings
                labMaxFanSpeedTempVal.Text = frmStart.LaserServerConnection.LaserData.sinMaxFanSpeedTemperature
                labMinFanSpeedTempVal.Text = frmStart.LaserServerConnection.LaserData.sinMinFanSpeedTemperature
                labFanRunOnTimeVal.Text = frmStart.LaserServerConnection.LaserData.intFanRunOnTime

                ' While the laser is on, the manual fan controls are hidden and disabled, and the
                ' test spinner and demand readouts are set to zero, so the spinner starts from 0
                ' when the controls come back with the laser off.
                If booLaserON Then
                    ' Hide all fan control settings
                    ShowHideFanControls(False)
                    nudFanSpeedTest.Value = 0
                    labFanSpeedVal.Text = 0
                    labFanSpeedDemandVal.Text = "0" & My.Resources.FiberViewResource.rs_PercentageSymbol
                    pgFanSpeedDemand.Value = 0
                Else
                    ' Show all fan control settings
                    ShowHideFanControls(True)
                    labFanSpeedDemandVal.Text = frmStart.LaserServerConnection.LaserData.byFanSpeedActual.ToString() & My.Resources.FiberViewResource.rs_PercentageSymbol
                    ' byFanSpeedActual goes straight into the progress bar, so it must lie within
                    ' the bar's Minimum to Maximum range, otherwise the assignment throws
                    ' ArgumentOutOfRangeException.
                    pgFanSpeedDemand.Value = frmStart.LaserServerConnection.LaserData.byFanSpeedActual

                    ' The RPM readout is only refreshed for the Jeti style. For other styles
                    ' labFanSpeedVal keeps whatever text it last had.
                    If clsLaserSpec.byLaserStyle = LaserConstants.LaserStyles.JetiStyle1Laser Then
                        ' Jeti uses RPM for speed feedback so display it
                        labFanSpeedVal.Text = frmStart.LaserServerConnection.LaserData.byFanSpeedRpm.ToString()
                    End If
                End If

            Else
                ' Fan cooling system not present
                labFanVal.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labFan_T_Not_Fitted
            End If
        End If

    End Sub

    ''' <summary>
    ''' The single flag sets both the Enabled state of the input controls and the Visible state of
    ''' the demand readouts. The three RPM labels are only changed for the Jeti style, so for other
    ''' styles their visibility stays as set elsewhere.
    ''' </summary>
    Private Sub ShowHideFanControls(ByVal enable As Boolean)
        btnManualFanSpeedSet.Enabled = enable
        labFanSpeedDemand.Visible = enable
        labFanSpeedDemandVal.Visible = enable
        pgFanSpeedDemand.Visible = enable
        nudFanSpeedTest.Enabled = enable
        If clsLaserSpec.byLaserStyle = LaserConstants.LaserStyles.JetiStyle1Laser Then
            ' Jeti uses RPM for speed feedback so enable these
            labFanSpeed.Visible = enable
            labFanSpeedVal.Visible = enable
            labRpm.Visible = enable
        End If
    End Sub

    ''' <summary>
    ''' Shows the stored burn-back protection settings and then three live values taken from
    ''' parameter set 0. Each raw objActual is divided by the lonScaleFactor of the matching
    ''' parameter limit to get display units. The trip state is taken from clsActiveSet.
    ''' </summary>
    Private Sub updateBurnBackDisplay()
        If booBurnBackProtectionEnabled Then
            labBurnBackProtectionEnableVal.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBurnBackProtectionEnableVal_T_Enabled
        Else
            labBurnBackProtectionEnableVal.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBurnBackProtectionEnableVal_T_Disabled
        End If
        labPhaseDelayVal.Text = sinBurnBackProtectionPhaseDelayTime
        labSamplePeriodVal.Text = intBurnBackProtectionSampleTime
        labSampleCountVal.Text = intBurnBackProtectionFailureCount

        labSafeModeRecoveryPulseCountVal.Text = intSafeModeRecoveryPulseCount
        labThresholdVal.Text = sinBurnBackProtectionThreshold

        ' For example, an objActual of 2500 with a lonScaleFactor of 100 gives 25, which is shown
        ' as "25.00".
        labPeakCurrentVal.Text = Format(clsParameterSetData(0).clsPeakCurrentDemand.objActual / clsParameterLimits.clsPeakCurrentDemand.lonScaleFactor, "0.00")
        ' The scaled frequency is multiplied by cHertzToKiloHertz and shown to four decimal
        ' places. The width below is multiplied by cSecondsToMicroseconds and rounded by the "0"
        ' format to a whole number.
        labFrequencyVal.Text = Format((clsParameterSetData(0).clsModulationFrequency.objActual / clsParameterLimits.clsModulationFrequency.lonScaleFactor) * cHertzToKiloHertz, "0.0000")
        labWidthVal.Text = Format((clsParameterSetData(0).clsModulationWidth.objActual / clsParameterLimits.clsModulationWidth.lonScaleFactor) * cSecondsToMicroseconds, "0")

        ' Any nonzero active set reads as OK; only zero is shown as tripped.
        If clsActiveSet.objActual <> 0 Then
            labBurnBackStateVal.Text = My.Resources.FiberViewResource.rs_OK
        Else
            labBurnBackStateVal.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBurnBackStateVal_T_Tripped
        End If
    End Sub

    ''' <summary>
    ''' Copies the back-reflection protection thresholds and times into labels. It then shows diode
    ''' limits and readings for the modulator chosen by intSelectedModulator, which must be a valid
    ''' index into clsModulatorStatus.
    ''' </summary>
    Private Sub updateReflectionProtectionDisplay()
        If booCoreBackReflectionProtectionEnabled Then
            labBackReflectionProtectionEnableVal.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBackReflectionProtectionEnableVal_T_Enabled
        Else
            labBackReflectionProtectionEnableVal.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labBackReflectionProtectionEnableVal_T_Disabled
        End If

        labAbsAlarmVal.Text = sinBackReflectionProtectionAbsTempAlarm
        labAbsWarningVal.Text = sinBackReflectionProtectionAbsTempWarning
        labDiffAlarmVal.Text = sinBackReflectionProtectionDiffTempAlarm
        labDiffWarningVal.Text = sinBackReflectionProtectionDiffTempWarning

        labWarningLevelVal.Text = sinBackReflectionProtectionWarningLevel
        labWarningTimeVal.Text = intBackReflectionProtectionWarningTime

        labAlarmLevelVal.Text = sinBackReflectionProtectionAlarmLevel
        labAlarmTimeVal.Text = intBackReflectionProtectionAlarmTime

        labBackstopAlarmLevelVal.Text = sinBackReflectionProtectionBackstopAlarmLevel
        labBackstopAlarmTimeVal.Text = intBackReflectionProtectionBackstopAlarmTime

        ' The modulator type label shows the value of clsLaserSpec.sinMaxModulatorCurrent.
        labModulatorTypeVal.Text = clsLaserSpec.sinMaxModulatorCurrent
        labHiDiodeTempAlarmVal.Text = clsModulatorStatus(intSelectedModulator).sinDiodeTemperatureHiAlarmLimit
        labHiDiodeTempWarningVal.Text = clsModulatorStatus(intSelectedModulator).sinDiodeTemperatureHiWarningLimit
        labDiodeCurrentVal.Text = clsModulatorStatus(intSelectedModulator).sinDiodeCurrent
        labDiodeTemperatureVal.Text = clsModulatorStatus(intSelectedModulator).sinDiodeTemperature
    End Sub

    ''' <summary>
    ''' The initial calibration values are shown as stored, to two decimals. The current maximum
    ''' diode current alone is first divided by the mean current demand scale factor, so it is kept
    ''' in raw units while the others are not.
    ''' </summary>
    Private Sub updateCalibrationDisplay()
        labInitMaximumDiodeCurrentVal.Text = Format(clsLaserSpec.sinInitialMaxDiodeCurrent, "0.00")
        labInitDiodeCalibrationGradientVal.Text = Format(clsLaserSpec.sinInitialDiodeCalibrationGraphGradient, "0.00")
        labInitDiodeCalibrationInterceptVal.Text = Format(clsLaserSpec.sinInitialDiodeCalibrationGraphYAxisIntercept, "0.00")
        labCurrMaximumDiodeCurrentVal.Text = Format((clsLaserSpec.sinMaxDiodeCurrent / clsParameterLimits.clsMeanCurrentDemand.lonScaleFactor), "0.00")
        labCurrDiodeCalibrationGradientVal.Text = Format(clsLaserSpec.sinCurrentDiodeCalibrationGraphGradient, "0.00")
        labCurrDiodeCalibrationInterceptVal.Text = Format(clsLaserSpec.sinCurrentDiodeCalibrationGraphYAxisIntercept, "0.00")

        ' The calibration date is shown only once booDiodesHaveBeenCalibrated is set; before that
        ' a "not logged" text appears instead of datLastDiodeCalibrationDate.
        If Not booDiodesHaveBeenCalibrated Then
            labLastCalibrationDateVal.Text = My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_labLastCalibrationDateVal_T_Not_Logged
        Else
            labLastCalibrationDateVal.Text = datLastDiodeCalibrationDate
        End If
    End Sub

    ''' <summary>
    ''' System and laser on-times are held in minutes, but the total diode on-time is in seconds,
    ''' which is why two different converters are used. Nothing is updated when run timers are not
    ''' supported.
    ''' </summary>
    Private Sub updateTimerDataDisplay()
        If clsLaserSpec.booRunTimersSupported Then
            labSystemOnTimeVal.Text = ConvertMinutesToDaysHoursAndMinutes(douSystemOnTime)
            labLaserOnTimeVal.Text = ConvertMinutesToDaysHoursAndMinutes(douLaserOnTime)
            labDiodeOnTimeTotalVal.Text = ConvertSecondsToDaysHoursAndMinutes(douTotalDiodeOnTime)
            labSegmentCountVal.Text = intDiodeOnTimeSegmentCount.ToString
            labSegmentSizeVal.Text = sinDiodeOnTimeSegmentResolution.ToString
            ' Invalidate only marks the histogram box for a repaint; the bars are drawn later by
            ' its Paint handling from the current segment data.
            picDiodeRunTimesHistogram.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' The memory block is read before the laser style is checked, so the read still happens for
    ''' Jeti and modulator-only lasers, which then return without updating any channel. The Try has
    ''' an empty Finally, so any exception from the trackers or lists passes on to the caller.
    ''' </summary>
    Private Sub updateMonitorDisplay()
        frmStart.ReadMemoryBlockData()
        Try
            Select Case clsLaserSpec.byLaserStyle
                Case LaserConstants.LaserStyles.JetiStyle1Laser
                    Return
                Case LaserConstants.LaserStyles.ModulatorOnlyLaser
                    Return
                Case Else
            End Select

            ' Each channel follows the same four steps: set the tracker, show the value as text,
            ' add it to its history list, then trim that list.
            MonitorChannel1Graph.Value = sinMemoryBlockReadData(0)
            labMonitorChannel1Val.Text = sinMemoryBlockReadData(0).ToString
            sinMonitorChannel1Record.Add(sinMemoryBlockReadData(0))
            ' The trim keeps only the newest intMaximumRecordCount samples. For example, with a
            ' limit of 100 and a count of 101, RemoveRange(0, 1) drops the single oldest sample.
            If sinMonitorChannel1Record.Count > intMaximumRecordCount Then sinMonitorChannel1Record.RemoveRange(0, sinMonitorChannel1Record.Count - intMaximumRecordCount)

            MonitorChannel2Graph.Value = sinMemoryBlockReadData(1)
            labMonitorChannel2Val.Text = sinMemoryBlockReadData(1).ToString
            sinMonitorChannel2Record.Add(sinMemoryBlockReadData(1))
            If sinMonitorChannel2Record.Count > intMaximumRecordCount Then sinMonitorChannel2Record.RemoveRange(0, sinMonitorChannel2Record.Count - intMaximumRecordCount)

            MonitorChannel3Graph.Value = sinMemoryBlockReadData(2)
            labMonitorChannel3Val.Text = sinMemoryBlockReadData(2).ToString
            sinMonitorChannel3Record.Add(sinMemoryBlockReadData(2))
            If sinMonitorChannel3Record.Count > intMaximumRecordCount Then sinMonitorChannel3Record.RemoveRange(0, sinMonitorChannel3Record.Count - intMaximumRecordCount)

            MonitorChannel4Graph.Value = sinMemoryBlockReadData(3)
            labMonitorChannel4Val.Text = sinMemoryBlockReadData(3).ToString
            sinMonitorChannel4Record.Add(sinMemoryBlockReadData(3))
            If sinMonitorChannel4Record.Count > intMaximumRecordCount Then sinMonitorChannel4Record.RemoveRange(0, sinMonitorChannel4Record.Count - intMaximumRecordCount)

            MonitorChannel5Graph.Value = sinMemoryBlockReadData(4)
            labMonitorChannel5Val.Text = sinMemoryBlockReadData(4).ToString
            sinMonitorChannel5Record.Add(sinMemoryBlockReadData(4))
            If sinMonitorChannel5Record.Count > intMaximumRecordCount Then sinMonitorChannel5Record.RemoveRange(0, sinMonitorChannel5Record.Count - intMaximumRecordCount)

            MonitorChannel6Graph.Value = sinMemoryBlockReadData(5)
            labMonitorChannel6Val.Text = sinMemoryBlockReadData(5).ToString
            sinMonitorChannel6Record.Add(sinMemoryBlockReadData(5))
            If sinMonitorChannel6Record.Count > intMaximumRecordCount Then sinMonitorChannel6Record.RemoveRange(0, sinMonitorChannel6Record.Count - intMaximumRecordCount)

            MonitorChannel7Graph.Value = sinMemoryBlockReadData(6)
            labMonitorChannel7Val.Text = sinMemoryBlockReadData(6).ToString
            sinMonitorChannel7Record.Add(sinMemoryBlockReadData(6))
            If sinMonitorChannel7Record.Count > intMaximumRecordCount Then sinMonitorChannel7Record.RemoveRange(0, sinMonitorChannel7Record.Count - intMaximumRecordCount)

            MonitorChannel8Graph.Value = sinMemoryBlockReadData(7)
            labMonitorChannel8Val.Text = sinMemoryBlockReadData(7).ToString
            sinMonitorChannel8Record.Add(sinMemoryBlockReadData(7))
            If sinMonitorChannel8Record.Count > intMaximumRecordCount Then sinMonitorChannel8Record.RemoveRange(0, sinMonitorChannel8Record.Count - intMaximumRecordCount)

            MonitorChannel9Graph.Value = sinMemoryBlockReadData(8)
            labMonitorChannel9Val.Text = sinMemoryBlockReadData(8).ToString
            sinMonitorChannel9Record.Add(sinMemoryBlockReadData(8))
            If sinMonitorChannel9Record.Count > intMaximumRecordCount Then sinMonitorChannel9Record.RemoveRange(0, sinMonitorChannel9Record.Count - intMaximumRecordCount)

            MonitorChannel10Graph.Value = sinMemoryBlockReadData(9)
            labMonitorChannel10Val.Text = sinMemoryBlockReadData(9).ToString
            sinMonitorChannel10Record.Add(sinMemoryBlockReadData(9))
            If sinMonitorChannel10Record.Count > intMaximumRecordCount Then sinMonitorChannel10Record.RemoveRange(0, sinMonitorChannel10Record.Count - intMaximumRecordCount)

            MonitorChannel11Graph.Value = sinMemoryBlockReadData(10)
            labMonitorChannel11Val.Text = sinMemoryBlockReadData(10).ToString
            sinMonitorChannel11Record.Add(sinMemoryBlockReadData(10))
            If sinMonitorChannel11Record.Count > intMaximumRecordCount Then sinMonitorChannel11Record.RemoveRange(0, sinMonitorChannel11Record.Count - intMaximumRecordCount)

            MonitorChannel12Graph.Value = sinMemoryBlockReadData(11)
            labMonitorChannel12Val.Text = sinMemoryBlockReadData(11).ToString
            sinMonitorChannel12Record.Add(sinMemoryBlockReadData(11))
            If sinMonitorChannel12Record.Count > intMaximumRecordCount Then sinMonitorChannel12Record.RemoveRange(0, sinMonitorChannel12Record.Count - intMaximumRecordCount)

            ' The last channel reads index 12, so sinMemoryBlockReadData must hold at least
            ' thirteen values or this routine throws partway through, after earlier channels are
            ' already updated.
            MonitorChannel13Graph.Value = sinMemoryBlockReadData(12)
            labMonitorChannel13Val.Text = sinMemoryBlockReadData(12).ToString
            sinMonitorChannel13Record.Add(sinMemoryBlockReadData(12))
            If sinMonitorChannel13Record.Count > intMaximumRecordCount Then sinMonitorChannel13Record.RemoveRange(0, sinMonitorChannel13Record.Count - intMaximumRecordCount)
        Finally
        End Try
    End Sub


    ''' <summary>
    ''' Only refreshes while the alarm-limits panel is visible. Rows 0 to 3 are Optics 1, Optics 2,
    ''' Pumps and Ambient. Columns 1 to 3 hold the high alarm limit, the high warning limit and the
    ''' current temperature rounded to whole degrees. Only the Ambient row fills columns 4 and 5,
    ''' with its low warning and low alarm limits.
    ''' </summary>
    Private Sub updateAlarmLimitsDisplay()
        If panAlarmLimits.Visible Then

            'Optics 1
            dgAlarmLimits.Item(1, 0).Value = frmStart.LaserServerConnection.LaserData.Optics1HighAlarmLimit.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol
            dgAlarmLimits.Item(2, 0).Value = frmStart.LaserServerConnection.LaserData.Optics1HighWarningLimit.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol
            dgAlarmLimits.Item(3, 0).Value = Format(frmStart.LaserServerConnection.LaserData.Optics1Temp, "0") & My.Resources.FiberViewResource.rs_DegreesCSymbol

            'Optics 2
            dgAlarmLimits.Item(1, 1).Value = frmStart.LaserServerConnection.LaserData.Optics2HighAlarmLimit.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol
            dgAlarmLimits.Item(2, 1).Value = frmStart.LaserServerConnection.LaserData.Optics2HighWarningLimit.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol
            dgAlarmLimits.Item(3, 1).Value = Format(frmStart.LaserServerConnection.LaserData.Optics2Temp, "0") & My.Resources.FiberViewResource.rs_DegreesCSymbol

            'Pumps
            dgAlarmLimits.Item(1, 2).Value = frmStart.LaserServerConnection.LaserData.PumpsHighAlarmLimit.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol
            dgAlarmLimits.Item(2, 2).Value = frmStart.LaserServerConnection.LaserData.PumpsHighWarningLimit.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol
            dgAlarmLimits.Item(3, 2).Value = Format(frmStart.LaserServerConnection.LaserData.PumpsTemp, "0") & My.Resources.FiberViewResource.rs_DegreesCSymbol

            'Ambient
            dgAlarmLimits.Item(1, 3).Value = frmStart.LaserServerConnection.LaserData.AmbientHighAlarmLimit.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol
            dgAlarmLimits.Item(2, 3).Value = frmStart.LaserServerConnection.LaserData.AmbientHighWarningLimit.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol
            dgAlarmLimits.Item(3, 3).Value = Format(frmStart.LaserServerConnection.LaserData.AmbientTemp, "0") & My.Resources.FiberViewResource.rs_DegreesCSymbol
            dgAlarmLimits.Item(4, 3).Value = frmStart.LaserServerConnection.LaserData.AmbientLowWarningLimit.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol
            dgAlarmLimits.Item(5, 3).Value = frmStart.LaserServerConnection.LaserData.AmbientLowAlarmLimit.ToString & My.Resources.FiberViewResource.rs_DegreesCSymbol

            ' DoubleBuffered is a non-public property of DataGridView, so it is turned on through
            ' reflection. This runs again on every refresh while the panel is visible.
            Dim dgvType As Type = dgAlarmLimits.[GetType]()
            Dim pi As System.Reflection.PropertyInfo = dgvType.GetProperty("DoubleBuffered", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            pi.SetValue(dgAlarmLimits, True, Nothing)

            ' Sizes the grid to exactly fit its visible rows plus the header and two extra pixels,
            ' so the whole table shows without scrolling.
            dgAlarmLimits.Height = dgAlarmLimits.Rows.GetRowsHeight(DataGridViewElementStates.Visible) + dgAlarmLimits.ColumnHeadersHeight + 2

            ' Always leave with no selected items
            dgAlarmLimits.ClearSelection()
        End If
    End Sub
    ''' <summary>
    ''' Only requests fresh run-timer data when no frmSystemStatus form is open and the laser
    ''' supports run timers. It reads the timer status now and also queues a "ReadTimers" scheduler
    ''' task for both control zones. The run-times list is rebuilt on every tick either way.
    ''' </summary>
    Private Sub tmrThirtySeconds_Tick(sender As System.Object, e As System.EventArgs) Handles tmrThirtySeconds.Tick
        If Application.OpenForms.OfType(Of frmSystemStatus).Any = False Then
            If clsLaserSpec.booRunTimersSupported Then
                'Refresh data to update the display.
                frmStart.ReadRunTimerStatus()
                frmStart.AddSchedulerTask("ReadTimers," & Format(FLCONST2.LaserConstants.LaserControlZones.Both, "") & ",1")
            End If

        End If
        UpdateRunTimesListView()
    End Sub

    ''' <summary>
    ''' None of the toolbar handlers switch forms directly. Each one sets the wanted form and raises
    ''' booSwitchFormRequest, and the switch happens wherever that flag is checked.
    ''' </summary>
    Private Sub tslbtnPowerTest_Click(sender As System.Object, e As System.EventArgs) Handles tslbtnPowerTest.Click
        eRequiredForm = eDisplayForms.PowerTest
        booSwitchFormRequest = True
    End Sub

    Private Sub tslbtnInterlockStatus_Click(sender As System.Object, e As System.EventArgs) Handles tslbtnInterlockStatus.Click
        eRequiredForm = eDisplayForms.InterlockStatus
        booSwitchFormRequest = True
    End Sub

    Private Sub tslbtnSoftwareVersions_Click(sender As System.Object, e As System.EventArgs) Handles tslbtnSoftwareVersions.Click
        eRequiredForm = eDisplayForms.SoftwareVersions
        booSwitchFormRequest = True
    End Sub

    Private Sub tslbtnCommunicationsMonitor_Click(sender As System.Object, e As System.EventArgs) Handles tslbtnCommunicationsMonitor.Click
        eRequiredForm = eDisplayForms.CommunicationsMonitor
        booSwitchFormRequest = True
    End Sub

    Private Sub tslbtnMachineInterface_Click(sender As System.Object, e As System.EventArgs) Handles tslbtnMachineInterface.Click
        eRequiredForm = eDisplayForms.MachineInterface
        booSwitchFormRequest = True
    End Sub

    ''' <summary>
    ''' This button asks for the advanced diagnostics form itself, using the same request flag as
    ''' the other toolbar buttons.
    ''' </summary>
    Private Sub tslbtnAdvancedDiagnostics_Click(sender As System.Object, e As System.EventArgs) Handles tslbtnAdvancedDiagnostics.Click
        eRequiredForm = eDisplayForms.AdvancedDiagnostics
        booSwitchFormRequest = True
    End Sub


End Class
