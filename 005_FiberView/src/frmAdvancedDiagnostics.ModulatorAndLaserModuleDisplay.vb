' Refreshes the advanced diagnostics form from the LaserData held by
' frmStart.LaserServerConnection, for the modulator whose index is in intSelectedModulator. The
' modulator routine reads five status bytes and picks one of two bit layouts from bit 64 of the
' third alarm byte. It then writes text and back colours into dataGridVwModulatorAdvDiag one bit
' at a time. The two laser module routines act only when clsLaserSpec.byLaserStyle is 128 and
' their panel is visible: boolean flags become red or green LED images, and readings become label
' text. The limits routine chooses which rows of dgLaserLimits to fill from the laser style, the
' build configuration and the cooling type, and appends the degrees symbol to each value.
Partial Public Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form


#Region "HPFL Modulator Diagnostics"
    '*******************************************************************************************************
    'Procedure:      updateModulatorDiagnosticsDisplay()

    'Description:    This Function is used to update Modulator Diagnostics display

    'Parameters:     None

    'Return:         None

    'Error Handling: Any untrapped error raised will be propagated to the calling procedure. 
    '******************************************************************************************************
    Private Sub updateModulatorDiagnosticsDisplay()

        ' Holds the single-bit mask for the current loop step; the largest mask used in this
        ' routine is 1 << 7 = 128, which still fits in a Byte.
        Dim lModBitVal As Byte
        ' Local snapshots of the three alarm bytes and two warning bytes for the selected
        ' modulator, so every bit test in one pass reads the same values.
        Dim lModByteVal, lModByteVal2, lModByteVal3, lModulatorWarning1, lModulatorWarning2 As Byte
        Dim lSub, lSub2, lSub3, lSub4 As Integer


        ' While the panel is hidden, nothing is read and no cell changes, so calling this routine
        ' then has no effect.
        If Me.panHPFLModulatorDiagnostics.Visible Then

            ' All five bytes are indexed by intSelectedModulator, so the grid shows the same
            ' modulator whose number is written into cell (1,0) below.
            lModByteVal = frmStart.LaserServerConnection.LaserData.ModulatorAlarms1(intSelectedModulator)
            lModByteVal2 = frmStart.LaserServerConnection.LaserData.ModulatorAlarms2(intSelectedModulator)
            lModByteVal3 = frmStart.LaserServerConnection.LaserData.ModulatorAlarms3(intSelectedModulator)
            lModulatorWarning1 = frmStart.LaserServerConnection.LaserData.ModulatorWarnings1(intSelectedModulator)
            lModulatorWarning2 = frmStart.LaserServerConnection.LaserData.ModulatorWarnings2(intSelectedModulator)

            ' Runs before any of the cell writes below, so whatever it leaves in the grid is
            ' overwritten by the bit-driven values where they apply.
            PopulateModulatorDataGridView()

            ' Row 0 of column 1 carries the modulator number, which is why the alarm bits that
            ' follow start at row 1 (lSub + 1).
            dataGridVwModulatorAdvDiag.Item(1, 0).Style.BackColor = Color.White
            dataGridVwModulatorAdvDiag.Item(1, 0).Value = intSelectedModulator.ToString()

            ' Bit 6 (mask 64) of the third alarm byte selects the layout: set uses the four-pump
            ' mapping here, clear uses the older mapping in the Else branch. For example, 96 And
            ' 64 = 64 takes this branch, while 32 And 64 = 0 takes the Else branch.
            If (frmStart.LaserServerConnection.LaserData.ModulatorAlarms3(intSelectedModulator) And 64) = 64 Then
                ' Modulator with HPFL 4 Pump Modulator

                For lSub = 0 To 5
                    ' lSub = 0 to 5 gives masks 1, 2, 4, 8, 16, 32; the Select Case below matches
                    ' on the mask value, not on the loop index.
                    lModBitVal = 1I << lSub

                    ' The And result is nonzero exactly when the bit is set, and VB treats nonzero
                    ' as True; for example, byte 5 sets masks 1 and 4.
                    If (lModByteVal And lModBitVal) Then
                        ' alarm bit set
                        Select Case lModBitVal
                            ' Bits 0 and 1 land on rows 1 and 2 of column 1 and show On on green
                            ' when set.
                            Case 1, 2
                                dataGridVwModulatorAdvDiag.Item(1, lSub + 1).Value = "On"
                                dataGridVwModulatorAdvDiag.Item(1, lSub + 1).Style.BackColor = Color.Green

                            ' Bit 2 only recolours cell (3,1) and bit 3 only recolours cell (3,0),
                            ' with their text left unchanged; the two have opposite senses (set is
                            ' red for bit 2 and green for bit 3), and the Else branch swaps both
                            ' colours.
                            Case 4
                                dataGridVwModulatorAdvDiag.Item(3, 1).Style.BackColor = Color.Red

                            Case 8
                                dataGridVwModulatorAdvDiag.Item(3, 0).Style.BackColor = Color.Green

                            ' Bit 4 goes to the fixed row 3 rather than lSub + 1, and bit 5 takes
                            ' row 5, so row 4 stays free for the BDO flag taken from the third
                            ' byte below.
                            Case 16
                                dataGridVwModulatorAdvDiag.Item(1, 3).Value = "On"
                                dataGridVwModulatorAdvDiag.Item(1, 3).Style.BackColor = Color.Green

                            ' Bit 5 reads inverted: set shows Off on red, and clear shows On on
                            ' green.
                            Case 32
                                dataGridVwModulatorAdvDiag.Item(1, 5).Value = "Off"
                                dataGridVwModulatorAdvDiag.Item(1, 5).Style.BackColor = Color.Red

                        End Select

                    Else

                        'Alarm bit not set
                        Select Case lModBitVal
                            ' A cleared bit resets rows 1 and 2 to Off on white, so a bit that
                            ' drops is undone on the next refresh instead of staying green.
                            Case 1, 2
                                dataGridVwModulatorAdvDiag.Item(1, lSub + 1).Value = "Off"
                                dataGridVwModulatorAdvDiag.Item(1, lSub + 1).Style.BackColor = Color.White

                            ' These colours mirror the set branch: a clear bit 2 gives green and a
                            ' clear bit 3 gives red.
                            Case 4
                                dataGridVwModulatorAdvDiag.Item(3, 1).Style.BackColor = Color.Green

                            Case 8
                                dataGridVwModulatorAdvDiag.Item(3, 0).Style.BackColor = Color.Red

                            Case 16
                                dataGridVwModulatorAdvDiag.Item(1, 3).Value = "Off"
                                dataGridVwModulatorAdvDiag.Item(1, 3).Style.BackColor = Color.White

                            Case 32
                                dataGridVwModulatorAdvDiag.Item(1, 5).Value = "On"
                                dataGridVwModulatorAdvDiag.Item(1, 5).Style.BackColor = Color.Green


                        End Select

                    End If

                Next lSub

                'Fans Defn
                If lModByteVal3 And 32 Then
                    ' In this layout the fan state comes from bit 5 (mask 32) of the third alarm
                    ' byte and fills cell (3,2) as On on green or Off on white.
                    dataGridVwModulatorAdvDiag.Item(3, 2).Value = "On"
                    dataGridVwModulatorAdvDiag.Item(3, 2).Style.BackColor = Color.Green
                Else
                    dataGridVwModulatorAdvDiag.Item(3, 2).Value = "Off"
                    dataGridVwModulatorAdvDiag.Item(3, 2).Style.BackColor = Color.White
                End If

                'BDO Exceeds Defn
                If lModByteVal3 And 128 Then
                    ' Bit 7 (mask 128) of the third alarm byte fills row 4 of column 1, the one
                    ' row in rows 1 to 5 that the first loop does not write.
                    dataGridVwModulatorAdvDiag.Item(1, 4).Value = "On"
                    dataGridVwModulatorAdvDiag.Item(1, 4).Style.BackColor = Color.Green
                Else
                    dataGridVwModulatorAdvDiag.Item(1, 4).Value = "Off"
                    dataGridVwModulatorAdvDiag.Item(1, 4).Style.BackColor = Color.White
                End If

                'Modulator Warnings 1 Defn
                For lSub2 = 0 To 5

                    ' Bits 0 to 5 of warning byte 1 map one-to-one to rows 0 to 5 of column 5: a
                    ' set bit gives an empty orange cell and a clear bit gives OK on white. Bits 6
                    ' and 7 are not shown in this layout.
                    lModBitVal = 1I << lSub2
                    If lModulatorWarning1 And lModBitVal Then
                        dataGridVwModulatorAdvDiag.Item(5, lSub2).Style.BackColor = Color.Orange
                        dataGridVwModulatorAdvDiag.Item(5, lSub2).Value = ""
                    Else
                        dataGridVwModulatorAdvDiag.Item(5, lSub2).Style.BackColor = Color.White
                        dataGridVwModulatorAdvDiag.Item(5, lSub2).Value = "OK"

                    End If
                Next

                ' Only bit 7 of warning byte 2 is shown in this layout, in cell (3,3). Alarm byte
                ' 2 is not read in this branch at all.
                If lModulatorWarning2 And 128 Then
                    dataGridVwModulatorAdvDiag.Item(3, 3).Value = ""
                    dataGridVwModulatorAdvDiag.Item(3, 3).Style.BackColor = Color.Orange

                Else
                    dataGridVwModulatorAdvDiag.Item(3, 3).Value = "OK"
                    dataGridVwModulatorAdvDiag.Item(3, 3).Style.BackColor = Color.White

                End If

            Else
                '*************************************************** HPFL Modulator - Pre 2006
                'Modulator invalid Defn

                For lSub3 = 0 To 5
                    ' In the older layout, bits 0 to 5 of alarm byte 1 map straight to rows 1 to 6
                    ' of column 1 (lSub3 + 1); for example, mask 8 at lSub3 = 3 writes row 4.
                    lModBitVal = 1I << lSub3

                    If (lModByteVal And lModBitVal) Then
                        ' alarm bit set
                        Select Case lModBitVal

                            ' Bits 0 and 4 change only the text, On or Off, so their cell colour
                            ' stays whatever was last set on it.
                            Case 1, 16
                                dataGridVwModulatorAdvDiag.Item(1, lSub3 + 1).Value = "On"

                            ' Bits 1 to 3 are shown as alarm cells: set gives an empty red cell,
                            ' and clear gives OK on green (see the Else branch).
                            Case 2, 4, 8

                                dataGridVwModulatorAdvDiag.Item(1, lSub3 + 1).Style.BackColor = Color.Red
                                dataGridVwModulatorAdvDiag.Item(1, lSub3 + 1).Value = ""

                            ' Bit 5 is inverted as in the other layout: set shows Off on red.
                            Case 32
                                dataGridVwModulatorAdvDiag.Item(1, lSub3 + 1).Value = "Off"
                                dataGridVwModulatorAdvDiag.Item(1, lSub3 + 1).Style.BackColor = Color.Red

                        End Select
                    Else

                        ' No Alarms
                        Select Case lModBitVal
                            ' The clear-bit cases mirror the set-bit cases, so each of the six
                            ' rows is rewritten on every pass whatever the bit's state.
                            Case 1, 16
                                dataGridVwModulatorAdvDiag.Item(1, lSub3 + 1).Value = "Off"

                            Case 2, 4, 8

                                dataGridVwModulatorAdvDiag.Item(1, lSub3 + 1).Value = "OK"
                                dataGridVwModulatorAdvDiag.Item(1, lSub3 + 1).Style.BackColor = Color.Green

                            Case 32
                                dataGridVwModulatorAdvDiag.Item(1, lSub3 + 1).Value = "On"
                                dataGridVwModulatorAdvDiag.Item(1, lSub3 + 1).Style.BackColor = Color.Green
                        End Select
                    End If

                Next lSub3

                'column 3
                For lSub4 = 0 To 4
                    ' Bits 0 to 4 of alarm byte 2 fill rows 0 to 4 of column 3. Bits 0 and 1
                    ' switch between an empty red cell and OK on green, while bits 2 to 4 switch
                    ' only the text between On and Off.
                    lModBitVal = 1I << lSub4

                    If (lModByteVal2 And lModBitVal) Then
                        ' alarm bit set
                        Select Case lModBitVal
                            Case 1, 2
                                dataGridVwModulatorAdvDiag.Item(3, lSub4).Style.BackColor = Color.Red
                                dataGridVwModulatorAdvDiag.Item(3, lSub4).Value = ""

                            Case 4, 8, 16
                                dataGridVwModulatorAdvDiag.Item(3, lSub4).Value = "On"

                        End Select
                    Else


                        'Alarm Not Set 
                        Select Case lModBitVal
                            Case 1, 2
                                dataGridVwModulatorAdvDiag.Item(3, lSub4).Style.BackColor = Color.Green
                                dataGridVwModulatorAdvDiag.Item(3, lSub4).Value = "OK"

                            Case 4, 8, 16
                                dataGridVwModulatorAdvDiag.Item(3, lSub4).Value = "Off"
                        End Select
                    End If

                Next lSub4

                'column 3
                For lSub4 = 0 To 4
                    ' The same scheme is applied to alarm byte 3, offset by 5 rows, so bits 0 to 4
                    ' land on rows 5 to 9 of column 3; for example, mask 4 (lSub4 = 2) writes cell
                    ' (3,7). Bits 5 to 7 of this byte, including the layout flag, are not shown
                    ' here.
                    lModBitVal = 1I << lSub4

                    If (lModByteVal3 And lModBitVal) Then
                        ' alarm bit set
                        Select Case lModBitVal
                            Case 1, 2
                                dataGridVwModulatorAdvDiag.Item(3, lSub4 + 5).Style.BackColor = Color.Red
                                dataGridVwModulatorAdvDiag.Item(3, lSub4 + 5).Value = ""

                            Case 4, 8, 16

                                dataGridVwModulatorAdvDiag.Item(3, lSub4 + 5).Value = "On"
                        End Select
                    Else


                        'Alarm Not Set 

                        Select Case lModBitVal
                            Case 1, 2
                                dataGridVwModulatorAdvDiag.Item(3, lSub4 + 5).Style.BackColor = Color.Green
                                dataGridVwModulatorAdvDiag.Item(3, lSub4 + 5).Value = "OK"

                            Case 4, 8, 16
                                dataGridVwModulatorAdvDiag.Item(3, lSub4 + 5).Value = "Off"
                        End Select
                    End If

                Next lSub4


                'Modulator Warnings 1 Defn
                For lSub2 = 0 To 7

                    ' In this layout all eight bits of warning byte 1 are shown, in rows 0 to 7 of
                    ' column 5; lSub2 = 7 gives mask 128, the largest value a Byte holds as a
                    ' single bit.
                    lModBitVal = 1I << lSub2
                    If lModulatorWarning1 And lModBitVal Then
                        dataGridVwModulatorAdvDiag.Item(5, lSub2).Style.BackColor = Color.Orange
                        dataGridVwModulatorAdvDiag.Item(5, lSub2).Value = ""
                    Else
                        dataGridVwModulatorAdvDiag.Item(5, lSub2).Style.BackColor = Color.White
                        dataGridVwModulatorAdvDiag.Item(5, lSub2).Value = "OK"
                    End If
                Next

                'Modulator Warnings 2 Defn
                For lSub2 = 0 To 3
                    ' Bits 0 to 3 of warning byte 2 continue the same column at rows 8 to 11
                    ' (lSub2 + 8), so the two warning bytes read as one list of twelve rows.
                    lModBitVal = 1I << lSub2
                    If lModulatorWarning2 And lModBitVal Then
                        dataGridVwModulatorAdvDiag.Item(5, lSub2 + 8).Style.BackColor = Color.Orange
                        dataGridVwModulatorAdvDiag.Item(5, lSub2 + 8).Value = ""
                    Else
                        dataGridVwModulatorAdvDiag.Item(5, lSub2 + 8).Style.BackColor = Color.White
                        dataGridVwModulatorAdvDiag.Item(5, lSub2 + 8).Value = "OK"
                    End If
                Next

            End If
        End If

    End Sub
#End Region


#Region "Source Laser Diagnostics"
    '*******************************************************************************************************
    'Procedure:      updateLaserModuleDigitalDisplay()

    'Description:    This Function is used to update Laser Module Digital Display

    'Parameters:     None

    'Return:         None

    'Error Handling: Any untrapped error raised will be propagated to the calling procedure. 
    '******************************************************************************************************
    Private Sub updateLaserModuleDigitalDisplay()
        ' When the panel is hidden, none of the LEDs are touched.
        If Me.panLaserModuleDigital.Visible Then

            ' Only laser style 128 drives these LEDs; for any other style each picture keeps
            ' whatever image it last had.
            If (clsLaserSpec.byLaserStyle = 128) Then
                ' Each LED shows led_red when its flag is true and led_green when it is false.
                picMasterAlarm.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_OEMFault(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picHwAlarm.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_HardwareFault(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picOpticalAlarm.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_OpticalFault(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picCondensationControlPCB.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_OEMCondenseFault(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picDriverPCBAlarm.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_DriverFaultState(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picGroundLeak.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_GroundFault(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picCurrentInbalanceDriverPCB.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_UnbalancedDriverFault(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picDriverPCBOverTemp.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_LT_OVER_T(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picOverPower.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_OverPowerFault(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picCondensationDriverPCB.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_DriverCondenseFault(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picHeatSinkOverTemp.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_ColdPlateTempFault(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                ' This LED is the only one with the opposite sense: it is green only when the
                ' relay A and relay B states combined with And are true, and red otherwise.
                picShutdownRelayOpen.Image = If((frmStart.LaserServerConnection.LaserData.MELRADEX_ShutdownRelayAState(intSelectedModulator) And frmStart.LaserServerConnection.LaserData.MELRADEX_ShutdownRelayBState(intSelectedModulator)), My.Resources.led_green, My.Resources.led_red)

                ' This light is driven by MELRADEX_PumpFault, even though the control is named for
                ' supply voltage.
                picSupplyUnderVoltage.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_PumpFault(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                ' picSpare1 and picSpare2 (below) show the LT_OSD_FB and LT_OSD_WL flags, with the
                ' same red-when-true rule as the other LEDs.
                picSpare1.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_LT_OSD_FB(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picPumpScatter.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_ScatteredLightFault1(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picOpticalScatter.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_ScatteredLightFault2(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picSpare2.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_LT_OSD_WL(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picBackReflectionAlarm.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_BackReflectionFault(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picOutputFailureAlarm.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_OutputFault(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)

                ' BDO flags 1 and 2 drive the open-circuit and short-circuit LEDs respectively.
                picBdoOpenCircuit.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_BDOFault1(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
                picBdoShortCircuit.Image = If(frmStart.LaserServerConnection.LaserData.MELRADEX_BDOFault2(intSelectedModulator), My.Resources.led_red, My.Resources.led_green)
            End If
        End If

    End Sub

    '*******************************************************************************************************
    'Procedure:      updateLaserModuleAnalogueDisplay()

    'Description:    This Function is used to update Laser Module Analogue Display

    'Parameters:     None

    'Return:         None

    'Error Handling: Any untrapped error raised will be propagated to the calling procedure. 
    '******************************************************************************************************
    Private Sub updateLaserModuleAnalogueDisplay()

        ' This uses the same two guards as the digital panel: the panel must be visible and the
        ' laser style must be 128, or the labels keep their old text.
        If Me.panLaserModuleAnalogue.Visible Then
            If (clsLaserSpec.byLaserStyle = 128) Then
                ' Values are shown with plain ToString(), so no unit, rounding or fixed format is
                ' added here; the text is the default string form of the stored value.
                lblCurrentVal0.Text = frmStart.LaserServerConnection.LaserData.MELRADEX_Current0(intSelectedModulator).ToString()
                lblCurrentVal1.Text = frmStart.LaserServerConnection.LaserData.MELRADEX_Current1(intSelectedModulator).ToString()
                lblCurrentVal2.Text = frmStart.LaserServerConnection.LaserData.MELRADEX_Current2(intSelectedModulator).ToString()
                lblCurrentVal3.Text = frmStart.LaserServerConnection.LaserData.MELRADEX_Current3(intSelectedModulator).ToString()

                lblVoltageVal0.Text = frmStart.LaserServerConnection.LaserData.MELRADEX_Voltage0(intSelectedModulator).ToString()
                lblVoltageVal1.Text = frmStart.LaserServerConnection.LaserData.MELRADEX_Voltage1(intSelectedModulator).ToString()
                lblVoltageVal2.Text = frmStart.LaserServerConnection.LaserData.MELRADEX_Voltage2(intSelectedModulator).ToString()
                lblVoltageVal3.Text = frmStart.LaserServerConnection.LaserData.MELRADEX_Voltage3(intSelectedModulator).ToString()

                ' The output and seed power monitor readings go straight to their labels,
                ' unscaled.
                lblOutputPowerMonitorVal.Text = frmStart.LaserServerConnection.LaserData.MELRADEX_OutputPowerMonitor(intSelectedModulator).ToString()
                lblSeedPowerMonitorVal.Text = frmStart.LaserServerConnection.LaserData.MELRADEX_SeedPowerMonitor(intSelectedModulator).ToString()

                ' The pilot laser label shows the MELRADEX_RALPower value for the selected
                ' modulator.
                lblPilotLaserVal.Text = frmStart.LaserServerConnection.LaserData.MELRADEX_RALPower(intSelectedModulator).ToString()

                lblElectronicsTempVal.Text = frmStart.LaserServerConnection.LaserData.MELRADEX_DriverPCBTemp(intSelectedModulator).ToString()
                ' The cold plate labels take heat sink temperatures 1 and 2, so the label names
                ' and the data names differ for these two rows.
                lblColdPlateTemp1Val.Text = frmStart.LaserServerConnection.LaserData.MELRADEX_HeatSinkTemp1(intSelectedModulator).ToString()
                lblColdPlateTemp2Val.Text = frmStart.LaserServerConnection.LaserData.MELRADEX_HeatSinkTemp2(intSelectedModulator).ToString()

                lblBdoVoltageVal.Text = frmStart.LaserServerConnection.LaserData.MELRADEX_BDOVoltage(intSelectedModulator).ToString()
            End If
        End If
    End Sub

    '*******************************************************************************************************
    'Procedure:      UpdateLaserLimitsDisplay()

    'Description:    This Procedure is used to update Laser Limits

    'Parameters:     None

    'Return:         None

    'Error Handling: Any untrapped error raised will be propagated to the calling procedure. 
    '******************************************************************************************************
    Private Sub UpdateLaserLimitsDisplay()

        ' Unlike the panel routines, this one has no visibility check and writes the grid on every
        ' call. The rows it fills depend on three checks in turn: HPFL style, then build
        ' configuration 2, then water cooling.
        If clsLaserSpec.byLaserStyle = modLaserDefs.LaserStyle.HPFL Then
            ' Build configuration 2 reads its limits from LaserData at index 1 of the RedPower
            ' arrays, not at intSelectedModulator, so the limits do not follow the selected
            ' modulator.
            If clsLaserSpec.intBuildConfiguration = 2 Then
                If clsLaserSpec.booWaterCooled Then
                    ' The & operator joins the limit value to the degrees symbol string from
                    ' resources; for example, a limit of 45 becomes "45" followed by that symbol.
                    ' With water cooling, rows 0 to 7 hold dew point, thermistor 5 and thermistor
                    ' 4 limits.
                    dgLaserLimits.Item(1, 0).Value = frmStart.LaserServerConnection.LaserData.RedPower_DewPointAlarmLimit(1) & My.Resources.FiberViewResource.rs_DegreesCSymbol
                    dgLaserLimits.Item(1, 1).Value = frmStart.LaserServerConnection.LaserData.RedPower_DewPointWarningLimit(1) & My.Resources.FiberViewResource.rs_DegreesCSymbol
                    dgLaserLimits.Item(1, 2).Value = frmStart.LaserServerConnection.LaserData.RedPower_Therm5HighAlarmLimit(1) & My.Resources.FiberViewResource.rs_DegreesCSymbol
                    dgLaserLimits.Item(1, 3).Value = frmStart.LaserServerConnection.LaserData.RedPower_Therm5HighWarningLimit(1) & My.Resources.FiberViewResource.rs_DegreesCSymbol
                    dgLaserLimits.Item(1, 4).Value = frmStart.LaserServerConnection.LaserData.RedPower_Therm5LowAlarmLimit(1) & My.Resources.FiberViewResource.rs_DegreesCSymbol
                    dgLaserLimits.Item(1, 5).Value = frmStart.LaserServerConnection.LaserData.RedPower_Therm5LowWarningLimit(1) & My.Resources.FiberViewResource.rs_DegreesCSymbol
                    dgLaserLimits.Item(1, 6).Value = frmStart.LaserServerConnection.LaserData.RedPower_Therm4HighAlarmLimit(1) & My.Resources.FiberViewResource.rs_DegreesCSymbol
                    dgLaserLimits.Item(1, 7).Value = frmStart.LaserServerConnection.LaserData.RedPower_Therm4HighWarningLimit(1) & My.Resources.FiberViewResource.rs_DegreesCSymbol
                Else
                    ' Without water cooling only rows 0 and 1 are written, with the thermistor 4
                    ' high limits; any rows below them are not cleared here.
                    dgLaserLimits.Item(1, 0).Value = frmStart.LaserServerConnection.LaserData.RedPower_Therm4HighAlarmLimit(1) & My.Resources.FiberViewResource.rs_DegreesCSymbol
                    dgLaserLimits.Item(1, 1).Value = frmStart.LaserServerConnection.LaserData.RedPower_Therm4HighWarningLimit(1) & My.Resources.FiberViewResource.rs_DegreesCSymbol
                End If
            Else
                ' Other HPFL build configurations use this form's own fields instead of LaserData
                ' and fill rows 0 to 5 with the spare, case and back-reflection temperature
                ' limits.
                dgLaserLimits.Item(1, 0).Value = sinSpareTemperatureHiAlarm & My.Resources.FiberViewResource.rs_DegreesCSymbol
                dgLaserLimits.Item(1, 1).Value = sinSpareTemperatureHiWarning & My.Resources.FiberViewResource.rs_DegreesCSymbol
                dgLaserLimits.Item(1, 2).Value = sinCaseTemperatureHiAlarm & My.Resources.FiberViewResource.rs_DegreesCSymbol
                dgLaserLimits.Item(1, 3).Value = sinCaseTemperatureHiWarning & My.Resources.FiberViewResource.rs_DegreesCSymbol
                dgLaserLimits.Item(1, 4).Value = sinBackReflectionProtectionAbsTempAlarm & My.Resources.FiberViewResource.rs_DegreesCSymbol
                dgLaserLimits.Item(1, 5).Value = sinBackReflectionProtectionAbsTempWarning & My.Resources.FiberViewResource.rs_DegreesCSymbol
            End If
        Else
            ' Laser styles other than HPFL show only the first four of those form-field limits,
            ' the spare and case values, in rows 0 to 3.
            dgLaserLimits.Item(1, 0).Value = sinSpareTemperatureHiAlarm & My.Resources.FiberViewResource.rs_DegreesCSymbol
            dgLaserLimits.Item(1, 1).Value = sinSpareTemperatureHiWarning & My.Resources.FiberViewResource.rs_DegreesCSymbol
            dgLaserLimits.Item(1, 2).Value = sinCaseTemperatureHiAlarm & My.Resources.FiberViewResource.rs_DegreesCSymbol
            dgLaserLimits.Item(1, 3).Value = sinCaseTemperatureHiWarning & My.Resources.FiberViewResource.rs_DegreesCSymbol
        End If
    End Sub
#End Region

End Class
