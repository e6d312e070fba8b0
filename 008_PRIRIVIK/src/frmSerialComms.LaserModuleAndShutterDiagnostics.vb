' Copies laser-module and shutter readings from the FLSCTL2DLL.LaserStatus snapshot into the
' shared g_LaserData record, converting each raw varValue to the type its field holds. Both
' routines branch on g_LaserData.byLaserStyle: style 128 fills the MELRADEX arrays for each
' connected modulator slot, style 129 fills the RedPower arrays for each board up to lmCount, and
' styles 1, 3, 129 and 130 refresh shutter state. Neither routine clears anything, so fields that
' a branch skips keep whatever an earlier pass left in them. byLaserStyle, vhpConfiguration,
' intBuildConfiguration and the shutters-fitted flag are read but never written here, so they must
' already be set in g_LaserData before either routine runs.
Option Explicit On

Imports FLSCTL2

Partial Friend Class frmSerialComms
    Inherits System.Windows.Forms.Form
#Region "Members"
#End Region
#Region "Methods"
    '******************************************************************************************************************
    ' Sub to Update the Laser Module Diagnositcs
    '******************************************************************************************************************
    Private Sub UpdateLaserModuleDiagnostics()
        'Laser Module Diagnostics
        g_LaserData.ExternalModulatorFitted = CBool(FLSCTL2DLL.LaserStatus.ExternalModulatorFitted.varValue)
        ' Modulators are 0\1\2\3 so a max of 255
        If FLSCTL2DLL.LaserStatus.HPFLNumberOfModulators.varValue <= 255 Then
            ' CByte rounds a fractional value to the nearest whole number, with halves going to
            ' even, and raises OverflowException for anything below 0, because only the upper
            ' bound is guarded here.
            g_LaserData.HPFLNumberOfModulators = CByte(FLSCTL2DLL.LaserStatus.HPFLNumberOfModulators.varValue)
        Else
            ' Any value above 255 is pinned to 255, which sets all eight bits, so every modulator
            ' slot tested below then reads as connected.
            g_LaserData.HPFLNumberOfModulators = 255
        End If
        'Only get Modulator Diagnostics if External Modulator Fitted
        If g_LaserData.ExternalModulatorFitted Then
            ' The loop treats HPFLNumberOfModulators as a bit mask and tests bits 1 through 6, one
            ' per slot; bit 0 and bit 7 are never examined. For example, a value of 6 (binary 110)
            ' reads slots 1 and 2, while a value of 1 reads none.
            For intLoopIndex As Byte = 1 To 6
                'Only get the Diagnostics if the Modulator is Connected
                If (g_LaserData.HPFLNumberOfModulators And (1 << intLoopIndex)) > 0 Then
                    ' The MELRADEX readings are copied only for laser style 128. Other styles skip them
                    ' even when the modulator bit is set, and the arrays keep their earlier
                    ' values.
                    If g_LaserData.byLaserStyle = 128 Then
                        ' The loop index is used directly as the array index on both sides, so
                        ' every MELRADEX array on g_LaserData and on LaserStatus must accept
                        ' indexes 1 to 6.
                        g_LaserData.MELRADEX_Current0(intLoopIndex) = CInt(FLSCTL2DLL.LaserStatus.MELRADEX_Current0(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_Current1(intLoopIndex) = CInt(FLSCTL2DLL.LaserStatus.MELRADEX_Current1(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_Current2(intLoopIndex) = CInt(FLSCTL2DLL.LaserStatus.MELRADEX_Current2(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_Current3(intLoopIndex) = CInt(FLSCTL2DLL.LaserStatus.MELRADEX_Current3(intLoopIndex).varValue)
                        ' Currents, voltages, power monitors and temperatures on this path are
                        ' stored as raw integers with no scaling, unlike the RedPower temperatures
                        ' further down, which are divided by 10.
                        g_LaserData.MELRADEX_Voltage0(intLoopIndex) = CInt(FLSCTL2DLL.LaserStatus.MELRADEX_Voltage0(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_Voltage1(intLoopIndex) = CInt(FLSCTL2DLL.LaserStatus.MELRADEX_Voltage1(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_Voltage2(intLoopIndex) = CInt(FLSCTL2DLL.LaserStatus.MELRADEX_Voltage2(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_Voltage3(intLoopIndex) = CInt(FLSCTL2DLL.LaserStatus.MELRADEX_Voltage3(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_OutputPowerMonitor(intLoopIndex) = CInt(FLSCTL2DLL.LaserStatus.MELRADEX_OutputPowerMonitor(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_SeedPowerMonitor(intLoopIndex) = CInt(FLSCTL2DLL.LaserStatus.MELRADEX_SeedPowerMonitor(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_RALPower(intLoopIndex) = CInt(FLSCTL2DLL.LaserStatus.MELRADEX_RALPower(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_DriverPCBTemp(intLoopIndex) = CInt(FLSCTL2DLL.LaserStatus.MELRADEX_DriverPCBTemp(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_HeatSinkTemp1(intLoopIndex) = CInt(FLSCTL2DLL.LaserStatus.MELRADEX_HeatSinkTemp1(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_HeatSinkTemp2(intLoopIndex) = CInt(FLSCTL2DLL.LaserStatus.MELRADEX_HeatSinkTemp2(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_BDOVoltage(intLoopIndex) = CInt(FLSCTL2DLL.LaserStatus.MELRADEX_BDOVoltage(intLoopIndex).varValue)
                        ' From here on, the fault and relay fields go through CBool, so any
                        ' nonzero raw value becomes True and only zero becomes False.
                        g_LaserData.MELRADEX_HardwareFault(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_HardwareFault(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_OEMFault(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_OEMFault(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_OpticalFault(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_OpticalFault(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_OEMCondenseFault(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_OEMCondenseFault(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_DriverFaultState(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_DriverFaultState(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_GroundFault(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_GroundFault(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_UnbalancedDriverFault(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_UnbalancedDriverFault(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_DriverCondenseFault(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_DriverCondenseFault(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_ShutdownRelayAState(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_ShutdownRelayAState(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_ShutdownRelayBState(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_ShutdownRelayBState(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_PumpFault(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_PumpFault(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_ScatteredLightFault2(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_ScatteredLightFault2(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_ScatteredLightFault1(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_ScatteredLightFault1(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_BackReflectionFault(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_BackReflectionFault(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_ColdPlateTempFault(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_ColdPlateTempFault(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_BDOFault1(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_BDOFault1(intLoopIndex).varValue)
                        g_LaserData.MELRADEX_BDOFault2(intLoopIndex) = CBool(FLSCTL2DLL.LaserStatus.MELRADEX_BDOFault2(intLoopIndex).varValue)
                        ' ModulatorsEnabled is a single value, not one per slot, yet it is re-read
                        ' on every connected slot and the last pass wins. It stays untouched when
                        ' no slot bit is set or the style is not 128.
                        g_LaserData.ModulatorsEnabled = CShort(FLSCTL2DLL.LaserStatus.ModulatorEnabled.varValue)
                    End If
                End If
            Next
        End If
        'Update all Redpowers in Modulator Stack
        If g_LaserData.byLaserStyle = 129 Then
            ' Style 129 reads the board stack whether or not ExternalModulatorFitted is set. The
            ' configuration, bit array and count are copied before the loop because lmCount sets
            ' its upper bound.
            g_LaserData.lmConfigured = FLSCTL2DLL.LaserStatus.lmConfigured
            g_LaserData.lmBitArray = FLSCTL2DLL.LaserStatus.lmBitArray
            g_LaserData.lmCount = FLSCTL2DLL.LaserStatus.lmCount
            ' With lmCount at 0 or below, the loop body never runs. Boards are numbered from 1,
            ' and because each index goes through CByte, a count above 255 raises
            ' OverflowException.
            For boardIndex As Integer = 1 To g_LaserData.lmCount
                g_LaserData.RedPower_BiasSetting(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_BiasSetting(CByte(boardIndex)).varValue)
                ' Alarm limits arrive in tenths and are divided by 10, so a raw 452 is stored as
                ' 45.2. The bias setting above is copied without scaling.
                g_LaserData.RedPower_Therm1HighAlarmLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm1HighAlarmLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm2HighAlarmLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm2HighAlarmLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm3HighAlarmLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm3HighAlarmLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm4HighAlarmLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm4HighAlarmLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm5HighAlarmLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm5HighAlarmLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm5LowAlarmLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm5LowAlarmLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm6HighAlarmLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm6HighAlarmLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm6LowAlarmLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm6LowAlarmLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm1HighWarningLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm1HighWarningLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm2HighWarningLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm2HighWarningLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm3HighWarningLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm3HighWarningLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm4HighWarningLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm4HighWarningLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm5HighWarningLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm5HighWarningLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm5LowWarningLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm5LowWarningLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm6HighWarningLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm6HighWarningLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm6LowWarningLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_Therm6LowWarningLimit(CByte(boardIndex)).varValue / 10)
                ' Dew point limits use the same divide-by-10 scaling as the thermal limits.
                g_LaserData.RedPower_DewPointAlarmLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_DewPointAlarmLimit(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_DewPointWarningLimit(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_DewPointWarningLimit(CByte(boardIndex)).varValue / 10)
                ' Enable flags, status bytes and digital I/O words are copied as unscaled
                ' integers, which keeps their raw bit patterns intact.
                g_LaserData.RedPower_DewPointEnabledStatus(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_DewPointEnabledStatus(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_Enabled(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_Enabled(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_StatusByte0(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_StatusByte0(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_StatusByte1(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_StatusByte1(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_DigitalIo0(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_DigitalIo0(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_DigitalIo1(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_DigitalIo1(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_DigitalIo2(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_DigitalIo2(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_DigitalIo3(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_DigitalIo3(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_DigitalIo4(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_DigitalIo4(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_BDOVoltage(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_BDOVoltage(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_ExtSetpoint(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_ExtSetpoint(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_PDOF1(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_PDOF1(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_PDOF2(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_PDOF2(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_Humidity(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_Humidity(CByte(boardIndex)).varValue)
                ' The live dew point is converted to Single without the divide by 10 that its
                ' alarm and warning limits receive, so it is stored exactly as reported.
                g_LaserData.RedPower_DewPoint(CByte(boardIndex)) = CSng(FLSCTL2DLL.LaserStatus.RedPower_DewPoint(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_FanSpeed(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_FanSpeed(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_FanPWM(CByte(boardIndex)) = CInt(FLSCTL2DLL.LaserStatus.RedPower_FanPWM(CByte(boardIndex)).varValue)
                ' Live thermistor readings are scaled from tenths, like their limits, but are
                ' stored as Single rather than Double; a raw 253 becomes 25.3.
                g_LaserData.RedPower_Therm1(CByte(boardIndex)) = CSng(FLSCTL2DLL.LaserStatus.RedPower_Therm1(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm2(CByte(boardIndex)) = CSng(FLSCTL2DLL.LaserStatus.RedPower_Therm2(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm3(CByte(boardIndex)) = CSng(FLSCTL2DLL.LaserStatus.RedPower_Therm3(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm4(CByte(boardIndex)) = CSng(FLSCTL2DLL.LaserStatus.RedPower_Therm4(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm5(CByte(boardIndex)) = CSng(FLSCTL2DLL.LaserStatus.RedPower_Therm5(CByte(boardIndex)).varValue / 10)
                g_LaserData.RedPower_Therm6(CByte(boardIndex)) = CSng(FLSCTL2DLL.LaserStatus.RedPower_Therm6(CByte(boardIndex)).varValue / 10)
                ' On time and emit time are copied as Double with no scaling.
                g_LaserData.RedPower_OnTime(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_OnTime(CByte(boardIndex)).varValue)
                g_LaserData.RedPower_EmitTime(CByte(boardIndex)) = CDbl(FLSCTL2DLL.LaserStatus.RedPower_EmitTime(CByte(boardIndex)).varValue)
            Next
            ' Unlike the style 128 path, ModulatorsEnabled is read once after the loop here, and
            ' it is refreshed even when lmCount is 0.
            g_LaserData.ModulatorsEnabled = CShort(FLSCTL2DLL.LaserStatus.ModulatorEnabled.varValue)
        End If
    End Sub

    '******************************************************************************************************************
    ' Sub to Update the Shutter Diagnositcs
    '******************************************************************************************************************
    Private Sub UpdateShutterDiagnostics()
        ' Shutter state is refreshed only for styles 1, 3, 129 and 130. For any other style, every
        ' shutter field, isFd88 and SmartCardParameters keep their previous values.
        If ((g_LaserData.byLaserStyle = 1) Or (g_LaserData.byLaserStyle = 3) Or (g_LaserData.byLaserStyle = 129) Or (g_LaserData.byLaserStyle = 130)) Then
            ' This test uses the non-short-circuiting And, so both operands are always evaluated.
            ' For style 129 with vhpConfiguration set, each shutter state is collapsed to 0 or 1.
            If (g_LaserData.byLaserStyle = 129) And g_LaserData.vhpConfiguration Then
                ' CBool maps any nonzero raw state to True, so a raw 3 is stored as 1; the
                ' original bit pattern is not kept on this path.
                g_LaserData.byteShuttersOpen = CByte(If(CBool(FLSCTL2DLL.LaserStatus.ShutterOpenState.varValue), 1, 0))
                g_LaserData.byteShuttersToRemote = CByte(If(CBool(FLSCTL2DLL.LaserStatus.ShutterRemoteState.varValue), 1, 0))
                g_LaserData.byteShuttersEnabled = CByte(If(CBool(FLSCTL2DLL.LaserStatus.ShutterEnabledState.varValue), 1, 0))
            Else
                ' On every other path the raw value is kept as a byte, so a multi-bit state such
                ' as 3 survives. A raw value above 255 or below 0 makes CByte raise
                ' OverflowException.
                g_LaserData.byteShuttersOpen = CByte(FLSCTL2DLL.LaserStatus.ShutterOpenState.varValue)
                g_LaserData.byteShuttersToRemote = CByte(FLSCTL2DLL.LaserStatus.ShutterRemoteState.varValue)
                g_LaserData.byteShuttersEnabled = CByte(FLSCTL2DLL.LaserStatus.ShutterEnabledState.varValue)
                'HPLM Config II check
                If ((g_LaserData.byLaserStyle = 129) And (g_LaserData.intBuildConfiguration = 1)) And Not g_LaserData.vhpConfiguration And (g_LaserData.byteShuttersEnabled = 0) Then
                    ' isFd88 is decided only after byteShuttersEnabled has been assigned just
                    ' above, because the test needs the fresh value. It becomes True only for
                    ' style 129 with build configuration 1 and zero shutters enabled; Not
                    ' vhpConfiguration always holds for style 129 in this branch.
                    g_LaserData.isFd88 = True
                Else
                    ' Every other style on this path clears isFd88, while the vhpConfiguration
                    ' path above leaves it unchanged.
                    g_LaserData.isFd88 = False
                End If
            End If

            ' As a bitwise And, the test passes only when both values share a set bit. A True flag
            ' converts to -1, with all bits set, so with shutters fitted any nonzero enabled byte
            ' passes; for example, 2 gives -1 And 2 = 2, which is True.
            If CBool(g_LaserData.boolShuttersFitted And g_LaserData.byteShuttersEnabled) Then
                ' When the test fails, these diagnostic fields keep their earlier values rather
                ' than being cleared. Only the operations count is held as a Double; every other
                ' field is narrowed to a byte.
                g_LaserData.clsShutterDiagnostics.doubShutterDiagOperationsCount = CDbl(FLSCTL2DLL.LaserStatus.ShutterDiagOperationsCount.varValue)
                g_LaserData.clsShutterDiagnostics.bytShutterDiagFaultCode = CByte(FLSCTL2DLL.LaserStatus.ShutterDiagFaultCode.varValue)
                g_LaserData.clsShutterDiagnostics.bytShutterDiagAddressSwitchVal = CByte(FLSCTL2DLL.LaserStatus.ShutterDiagAddressSwitchVal.varValue)
                g_LaserData.clsShutterDiagnostics.bytShutterDiagControlStat = CByte(FLSCTL2DLL.LaserStatus.ShutterDiagControlStat.varValue)
                g_LaserData.clsShutterDiagnostics.bytShutterDiagPicWarn = CByte(FLSCTL2DLL.LaserStatus.ShutterDiagPicWarn.varValue)
                g_LaserData.clsShutterDiagnostics.bytShutterDiagSensInput = CByte(FLSCTL2DLL.LaserStatus.ShutterDiagSensInput.varValue)
                g_LaserData.clsShutterDiagnostics.bytShutterDiagCPLDAlarms = CByte(FLSCTL2DLL.LaserStatus.ShutterDiagCPLDAlarms.varValue)
                g_LaserData.clsShutterDiagnostics.bytShutterDiagCPLDWarnings = CByte(FLSCTL2DLL.LaserStatus.ShutterDiagCPLDWarnings.varValue)
                g_LaserData.clsShutterDiagnostics.bytShutterDiagInHouseDiagnostics1 = CByte(FLSCTL2DLL.LaserStatus.ShutterDiagInHouseDiagnostics1.varValue)
                g_LaserData.clsShutterDiagnostics.bytShutterDiagInHouseDiagnostics2 = CByte(FLSCTL2DLL.LaserStatus.ShutterDiagInHouseDiagnostics2.varValue)
                g_LaserData.clsShutterDiagnostics.bytShutterDiagNumber = CByte(FLSCTL2DLL.LaserStatus.ShutterDiagNumber.varValue)
            End If
            ' SmartCardParameters is copied for all four shutter styles, whether or not the
            ' shutters are fitted or enabled.
            g_LaserData.SmartCardParameters = FLSCTL2DLL.LaserStatus.SmartCardParameters

        End If
    End Sub
#End Region
End Class
