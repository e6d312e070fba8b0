Imports FiberView.modFunctions

Partial Public Class FrmSoakAndCycle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called on the UI thread by the Windows Forms timer, so grid cells can be set directly.
    ''' </summary>
    Private Sub halfSecondTmr_Tick(sender As Object, e As EventArgs) Handles PollingTmr.Tick
        ' Takes effect from the next tick, so the first tick fires at the timer's starting
        ' interval. soakSampleTime is in seconds; the interval must come to at least 1 millisecond,
        ' or Timer.Interval throws, and this line sits outside the Try.
        PollingTmr.Interval = CInt(soakSampleTime * 1000)
        ' The row cursor restarts at modulatorStartIndex on every tick, so each tick overwrites
        ' the same rows rather than appending.
        Dim modulatorCurrentRow As Integer = modulatorStartIndex

        ' Any other laser style updates nothing on this tick.
        If clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3 Then
            ' With an empty list no rows are written.
            If modulatorNum.Count > 0 Then
                ' List order decides which row block each modulator fills. A duplicate entry
                ' writes the same modulator's readings into two blocks.
                For Each i As Byte In modulatorNum
                    'Modulator Diode Run Time (Seconds)
                    soakDataGrid(2, modulatorCurrentRow).Value = frmStart.LaserServerConnection.LaserData.ModulatorDiodeRunTime(i).ToString
                    'Modulator Power Monitor A (Watts)
                    soakDataGrid(2, modulatorCurrentRow + 1).Value = frmStart.LaserServerConnection.LaserData.ModulatorPowerMonitorA(i).ToString
                    'Modulator Power Monitor B (Watts)
                    soakDataGrid(2, modulatorCurrentRow + 2).Value = frmStart.LaserServerConnection.LaserData.ModulatorPowerMonitorB(i).ToString
                    'Modulator Diode Tray Temp
                    soakDataGrid(2, modulatorCurrentRow + 3).Value = frmStart.LaserServerConnection.LaserData.ModulatorDiodeTrayTemperature(i).ToString
                    'Modulator Laser Tray Temp
                    soakDataGrid(2, modulatorCurrentRow + 4).Value = frmStart.LaserServerConnection.LaserData.ModulatorLaserTrayTemperature(i).ToString
                    'Modulator CMS Temp
                    soakDataGrid(2, modulatorCurrentRow + 5).Value = frmStart.LaserServerConnection.LaserData.ModulatorCMSTemperature(i).ToString
                    'Modulator Spare Temp
                    soakDataGrid(2, modulatorCurrentRow + 6).Value = frmStart.LaserServerConnection.LaserData.ModulatorSpareTemperature(i).ToString
                    'Mod Current Demand
                    soakDataGrid(2, modulatorCurrentRow + 7).Value = frmStart.LaserServerConnection.LaserData.ModulatorCurrentDemand(i).ToString
                    'Modulator Supply Monitor 1
                    soakDataGrid(2, modulatorCurrentRow + 8).Value = frmStart.LaserServerConnection.LaserData.ModulatorSupplyMonitor1(i).ToString
                    'Modulator Supply Monitor 2
                    soakDataGrid(2, modulatorCurrentRow + 9).Value = frmStart.LaserServerConnection.LaserData.ModulatorSupplyMonitor2(i).ToString
                    'Mod FCMS Voltage
                    soakDataGrid(2, modulatorCurrentRow + 10).Value = frmStart.LaserServerConnection.LaserData.ModulatorFCMSVoltage(i).ToString
                    'Mod MPC Temp
                    soakDataGrid(2, modulatorCurrentRow + 11).Value = frmStart.LaserServerConnection.LaserData.ModulatorMPCTemperature(i).ToString
                    'Mod MPC Humidity
                    soakDataGrid(2, modulatorCurrentRow + 12).Value = frmStart.LaserServerConnection.LaserData.ModulatorHumidity(i).ToString
                    'Mod MPC Dew Point
                    soakDataGrid(2, modulatorCurrentRow + 13).Value = frmStart.LaserServerConnection.LaserData.ModulatorDewPoint(i).ToString

                    ' Each modulator owns a fixed block of 14 rows. With a start index of 10, the
                    ' first modulator fills rows 10 to 23 and the second starts at 24.
                    modulatorCurrentRow += 14
                Next
            End If
        ElseIf clsLaserSpec.byLaserStyle = 129 Then    'laser module rows
            ' CObj makes every member after a dot late-bound: names and argument types are
            ' resolved only at run time. Inside the Try, an exception ends this tick's refresh,
            ' and the rows not yet written keep their previous values.
            With CObj(frmStart.LaserServerConnection.LaserData)
                Try
                    ' A count of zero or less leaves all module rows untouched.
                    If .lmcount > 0 Then
                        Dim intLaserModuleCount As Integer = CInt(.lmcount)
                        ' Modules are numbered from 1, not 0.
                        For i As Integer = 1 To intLaserModuleCount
                            ' Format with an empty pattern gives the plain integer text, e.g. 3
                            ' becomes "3". This string is the key passed to every module reading
                            ' below.
                            Dim imcount As String = Format(i, "")
                            'lm#_0 - Red Power On Time
                            soakDataGrid(2, modulatorCurrentRow).Value = FormatSecondsToTimeString(.RedPower_OnTime(imcount))
                            'lm#_1 - Red Power Emit Time
                            soakDataGrid(2, modulatorCurrentRow + 1).Value = FormatSecondsToTimeString(.RedPower_EmitTime(imcount))
                            'lm#_2 - Red Power BDO Voltage
                            soakDataGrid(2, modulatorCurrentRow + 2).Value =
                                IIf(.RedPower_BDOVoltage(imcount) > 0, ConvertValueToStringDecimalPlace((.RedPower_BDOVoltage(imcount) / 4095) * 100, 0), "0")
                            'lm#_3 - Red Power ADC Channel
                            soakDataGrid(2, modulatorCurrentRow + 3).Value = .RedPower_BDOVoltage(imcount).ToString
                            'lm#_4 - Red Power Set Point
                            soakDataGrid(2, modulatorCurrentRow + 4).Value =
                                IIf(.RedPower_ExtSetpoint(imcount) > 0, Format(.RedPower_ExtSetpoint(imcount) / 10, ""), "0")
                            'lm#_5 - Red Power Feed Back
                            soakDataGrid(2, modulatorCurrentRow + 5).Value =
                                IIf(.RedPower_PDOF1(imcount) > 0, ConvertValueToStringDecimalPlace((.RedPower_PDOF1(imcount) / 4095) * 150, 0), "0")
                            'lm#_6 - Red Power ADC Channel
                            soakDataGrid(2, modulatorCurrentRow + 6).Value = .RedPower_PDOF1(imcount).ToString
                            'lm#_7 - Red Power Ref Monitor
                            soakDataGrid(2, modulatorCurrentRow + 7).Value =
                                IIf(.RedPower_PDOF2(imcount) > 0, ConvertValueToStringDecimalPlace((.RedPower_PDOF2(imcount) / 4095) * 150, 1), "0")
                            'lm#_8 - Red Power ADC Channel
                            soakDataGrid(2, modulatorCurrentRow + 8).Value = .RedPower_PDOF2(imcount).ToString
                            'lm#_9 - Relative Humidity
                            soakDataGrid(2, modulatorCurrentRow + 9).Value = Format(.RedPower_Humidity(imcount), "")
                            'lm#_10 - Dew Point
                            soakDataGrid(2, modulatorCurrentRow + 10).Value = Format(.RedPower_DewPoint(imcount), "")
                            'lm#_11 - Fan Monitor
                            soakDataGrid(2, modulatorCurrentRow + 11).Value = Format(.RedPower_FanSpeed(imcount), "")
                            'lm#_12 - Fan PWM
                            soakDataGrid(2, modulatorCurrentRow + 12).Value = Format(.RedPower_FanPWM(imcount), "")
                            'lm#_13 - RP Thermistor 1
                            soakDataGrid(2, modulatorCurrentRow + 13).Value =
                                IIf(.RedPower_Therm1(imcount) > 0, Format(.RedPower_Therm1(imcount), ""), "0.0")
                            'lm#_14 - RP Thermistor 2
                            soakDataGrid(2, modulatorCurrentRow + 14).Value =
                                IIf(.RedPower_Therm2(imcount) > 0, Format(.RedPower_Therm2(imcount), ""), "0.0")
                            'lm#_15 - RP Thermistor 3
                            soakDataGrid(2, modulatorCurrentRow + 15).Value =
                                IIf(.RedPower_Therm3(imcount) > 0, Format(.RedPower_Therm3(imcount), ""), "0.0")
                            'lm#_16 - RP Thermistor 4
                            soakDataGrid(2, modulatorCurrentRow + 16).Value =
                                IIf(.RedPower_Therm4(imcount) > 0, Format(.RedPower_Therm4(imcount), ""), "0.0")
                            'lm#_17 - RP Thermistor 5
                            soakDataGrid(2, modulatorCurrentRow + 17).Value =
                                IIf(.RedPower_Therm5(imcount) > 0, Format(.RedPower_Therm5(imcount), ""), "0.0")
                            'lm#_18 - RP Thermistor 6
                            soakDataGrid(2, modulatorCurrentRow + 18).Value =
                                IIf(.RedPower_Therm6(imcount) > 0, Format(.RedPower_Therm6(imcount), ""), "0.0")
                            'lm#_19 - SB0 Status Byte0
                            soakDataGrid(2, modulatorCurrentRow + 19).Value = frmStart.LaserServerConnection.LaserData.RedPower_StatusByte0(imcount).ToString
                            'lm#_20 - SB1 Status Byte1
                            soakDataGrid(2, modulatorCurrentRow + 20).Value = frmStart.LaserServerConnection.LaserData.RedPower_StatusByte1(imcount).ToString
                            'lm#_21 - DIO[0]
                            soakDataGrid(2, modulatorCurrentRow + 21).Value = frmStart.LaserServerConnection.LaserData.RedPower_DigitalIo0(imcount).ToString
                            'lm#_22 - DIO[1]
                            soakDataGrid(2, modulatorCurrentRow + 22).Value = frmStart.LaserServerConnection.LaserData.RedPower_DigitalIo1(imcount).ToString
                            'lm#_23 - DIO[2]
                            soakDataGrid(2, modulatorCurrentRow + 23).Value = frmStart.LaserServerConnection.LaserData.RedPower_DigitalIo2(imcount).ToString
                            'lm#_24 - DIO[3]
                            soakDataGrid(2, modulatorCurrentRow + 24).Value = frmStart.LaserServerConnection.LaserData.RedPower_DigitalIo3(imcount).ToString
                            'lm#_25 - DIO[4]
                            soakDataGrid(2, modulatorCurrentRow + 25).Value = frmStart.LaserServerConnection.LaserData.RedPower_DigitalIo4(imcount).ToString

                            ' Each laser module owns a fixed block of 26 rows. With a start index
                            ' of 5, module 1 fills rows 5 to 30 and module 2 starts at 31.
                            modulatorCurrentRow += 26
                        Next
                    End If
                Catch
                End Try
            End With
        End If
    End Sub

End Class
