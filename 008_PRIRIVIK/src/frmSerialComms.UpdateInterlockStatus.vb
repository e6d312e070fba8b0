' Turns the raw interlock readings held in FLSCTL2DLL.LaserStatus into boolean flags on the shared
' g_LaserData object, and g_LaserData.byLaserStyle decides which readings are read. Each reading
' is compared with one reference constant from FLCONST2.LaserConstants.OnOffStates. A match gives
' False and any other value gives True, except the style 129 cabinet door flag, which is inverted.
' The method only reads LaserStatus and writes g_LaserData, so the flags reflect whatever
' LaserStatus held when it was called. No flag is cleared beforehand, and a style value that
' matches no branch (for example 5) leaves every flag as it was, so flags from other styles keep
' their last values.
Partial Friend Class frmSerialComms
    Inherits System.Windows.Forms.Form

    '**** External Interfaces for User Control panels ****

    ''' <summary>
    ''' Update variable to show interlock status information
    ''' </summary>
    Private Sub UpdateInterlockStatusInformation()
        ' Update all laser interlock values
        If g_LaserData.byLaserStyle = 0 Or g_LaserData.byLaserStyle = 2 Then

            ' Styles 0 and 2 refresh this block of seventeen PLD1 flags. Every flag follows the
            ' same rule: equal to the named constant gives False, anything else gives True. For
            ' example, an emergency stop reading equal to PLD_INTERLOCK_ESTOP_OFF stores False.
            If FLSCTL2DLL.LaserStatus.PLD1_EmergencyStopState.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_ESTOP_OFF Then
                g_LaserData.booPLD1_EmergencyStopState = False
            Else
                g_LaserData.booPLD1_EmergencyStopState = True
            End If

            ' The external interlock reading is compared with PLD_INTERLOCK_EXTINT_OFF. The
            ' contact warning and contact fault readings further down are compared with that same
            ' constant.
            If FLSCTL2DLL.LaserStatus.PLD1_ExternalInterlockState.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_EXTINT_OFF Then
                g_LaserData.booPLD1_ExternalInterlockState = False
            Else
                g_LaserData.booPLD1_ExternalInterlockState = True
            End If

            ' The work chamber doors state uses PLD_INTERLOCK_DOORS_OFF. The doors contact warning
            ' and contact fault readings below reuse this reference value.
            If FLSCTL2DLL.LaserStatus.PLD1_WorkChamberDoorsState.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_DOORS_OFF Then
                g_LaserData.booPLD1_WorkChamberDoorsState = False
            Else
                g_LaserData.booPLD1_WorkChamberDoorsState = True
            End If

            ' Fiber continuity and the fiber over-temperature check below are both compared with
            ' PLD_INTERLOCK_FTI_OK, not with separate constants.
            If FLSCTL2DLL.LaserStatus.PLD1_FiberContinuity.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_FTI_OK Then
                g_LaserData.booPLD1_FiberContinuity = False
            Else
                g_LaserData.booPLD1_FiberContinuity = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_FiberOverTemperature.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_FTI_OK Then
                g_LaserData.booPLD1_FiberOverTemperature = False
            Else
                g_LaserData.booPLD1_FiberOverTemperature = True
            End If

            ' The reference here is an ON constant. So True means the key switch reading differs
            ' from PLD_INTERLOCK_KEY_ON, not that the switch is on.
            If FLSCTL2DLL.LaserStatus.PLD1_KeySwitch.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_KEY_ON Then
                g_LaserData.booPLD1_KeySwitch = False
            Else
                g_LaserData.booPLD1_KeySwitch = True
            End If

            ' The contact warning reuses the ESTOP_OFF constant from the main emergency stop
            ' state, so both flags turn True for any non-matching value.
            If FLSCTL2DLL.LaserStatus.PLD1_EmergencyStopContactWarning.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_ESTOP_OFF Then
                g_LaserData.booPLD1_EmergencyStopContactWarning = False
            Else
                g_LaserData.booPLD1_EmergencyStopContactWarning = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_ExternalInterlockContactWarning.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_EXTINT_OFF Then
                g_LaserData.booPLD1_ExternalInterlockContactWarning = False
            Else
                g_LaserData.booPLD1_ExternalInterlockContactWarning = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_WorkchamberDoorsContactWarning.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_DOORS_OFF Then
                g_LaserData.booPLD1_WorkchamberDoorsContactWarning = False
            Else
                g_LaserData.booPLD1_WorkchamberDoorsContactWarning = True
            End If

            ' This branch is the only place that updates the four modulator flags (fault and
            ' over-temperature for modulators 1 and 2). Style 4 leaves them at their previous
            ' values.
            If FLSCTL2DLL.LaserStatus.PLD1_Modulator1Fault.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_MOD1_OK Then
                g_LaserData.booPLD1_Modulator1Fault = False
            Else
                g_LaserData.booPLD1_Modulator1Fault = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_Modulator2Fault.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_MOD2_OK Then
                g_LaserData.booPLD1_Modulator2Fault = False
            Else
                g_LaserData.booPLD1_Modulator2Fault = True
            End If

            ' Each modulator has its own over-temperature constant, so the modulator 1 and
            ' modulator 2 readings are not interchangeable even though the code pattern is the
            ' same.
            If FLSCTL2DLL.LaserStatus.PLD1_Modulator1OverTemperature.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_MOD1_OTEMP_OK Then
                g_LaserData.booPLD1_Modulator1OverTemperature = False
            Else
                g_LaserData.booPLD1_Modulator1OverTemperature = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_Modulator2OverTemperature.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_MOD2_OTEMP_OK Then
                g_LaserData.booPLD1_Modulator2OverTemperature = False
            Else
                g_LaserData.booPLD1_Modulator2OverTemperature = True
            End If

            ' The contact fault flag uses the same ESTOP_OFF reference as the state and warning
            ' flags, so all three flags from the emergency stop circuit follow one constant.
            If FLSCTL2DLL.LaserStatus.PLD1_EmergencyStopContactFault.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_ESTOP_OFF Then
                g_LaserData.booPLD1_EmergencyStopContactFault = False
            Else
                g_LaserData.booPLD1_EmergencyStopContactFault = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_ExternalInterlockContactFault.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_EXTINT_OFF Then
                g_LaserData.booPLD1_ExternalInterlockContactFault = False
            Else
                g_LaserData.booPLD1_ExternalInterlockContactFault = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_WorkchamberDoorsContactFault.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_DOORS_OFF Then
                g_LaserData.booPLD1_WorkchamberDoorsContactFault = False
            Else
                g_LaserData.booPLD1_WorkchamberDoorsContactFault = True
            End If

            ' The cooler is the last PLD1 flag for styles 0 and 2. Its reference is
            ' PLD_INTERLOCK_COOL_OK.
            If FLSCTL2DLL.LaserStatus.PLD1_CoolerInterlockState.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_COOL_OK Then
                g_LaserData.booPLD1_CoolerInterlockState = False
            Else
                g_LaserData.booPLD1_CoolerInterlockState = True
            End If
        ElseIf g_LaserData.byLaserStyle = 1 Or g_LaserData.byLaserStyle = 3 Or _
            g_LaserData.byLaserStyle = 128 Or g_LaserData.byLaserStyle = 129 Then

            ' Styles 1, 3, 128 and 129 first share this block of PSL flags. Next, vhpConfiguration
            ' picks one extra reading, and last, styles 128 and 129 each add their own readings.
            ' The order matters because some later steps overwrite earlier ones.
            If FLSCTL2DLL.LaserStatus.EstopChannel1.varValue = FLCONST2.LaserConstants.OnOffStates.PSL_ESTOP1_OFF Then
                g_LaserData.booEstopChannel1 = False
            Else
                g_LaserData.booEstopChannel1 = True
            End If

            ' Each emergency stop channel is tracked separately with its own constant, so a
            ' mismatch on one channel sets only that channel's flag.
            If FLSCTL2DLL.LaserStatus.EstopChannel2.varValue = FLCONST2.LaserConstants.OnOffStates.PSL_ESTOP2_OFF Then
                g_LaserData.booEstopChannel2 = False
            Else
                g_LaserData.booEstopChannel2 = True
            End If

            If FLSCTL2DLL.LaserStatus.ExternalInterlockChannel1.varValue = FLCONST2.LaserConstants.OnOffStates.PSL_EXTINT1_OFF Then
                g_LaserData.booExternalInterlockChannel1 = False
            Else
                g_LaserData.booExternalInterlockChannel1 = True
            End If

            If FLSCTL2DLL.LaserStatus.ExternalInterlockChannel2.varValue = FLCONST2.LaserConstants.OnOffStates.PSL_EXTINT2_OFF Then
                g_LaserData.booExternalInterlockChannel2 = False
            Else
                g_LaserData.booExternalInterlockChannel2 = True
            End If

            ' The BDI channels use ON constants as their reference. A True flag therefore means
            ' the reading is not PSL_BDI1_ON or PSL_BDI2_ON.
            If FLSCTL2DLL.LaserStatus.BDIInterlockChannel1.varValue = FLCONST2.LaserConstants.OnOffStates.PSL_BDI1_ON Then
                g_LaserData.booBDIInterlockChannel1 = False
            Else
                g_LaserData.booBDIInterlockChannel1 = True
            End If

            If FLSCTL2DLL.LaserStatus.BDIInterlockChannel2.varValue = FLCONST2.LaserConstants.OnOffStates.PSL_BDI2_ON Then
                g_LaserData.booBDIInterlockChannel2 = False
            Else
                g_LaserData.booBDIInterlockChannel2 = True
            End If

            ' The key switch reference is PSL_KEY_ON, so True means any reading other than that
            ' value.
            If FLSCTL2DLL.LaserStatus.Keyswitch.varValue = FLCONST2.LaserConstants.OnOffStates.PSL_KEY_ON Then
                g_LaserData.booKeyswitch = False
            Else
                g_LaserData.booKeyswitch = True
            End If

            ' The cooler interlock also uses an ON reference (PSL_COOLER_ON) instead of an OK or
            ' OFF constant.
            If FLSCTL2DLL.LaserStatus.CoolerInterlock.varValue = FLCONST2.LaserConstants.OnOffStates.PSL_COOLER_ON Then
                g_LaserData.booCoolerInterlock = False
            Else
                g_LaserData.booCoolerInterlock = True
            End If

            If FLSCTL2DLL.LaserStatus.ModulatorState.varValue = FLCONST2.LaserConstants.OnOffStates.PSL_MOD_OK Then
                g_LaserData.booModulatorState = False
            Else
                g_LaserData.booModulatorState = True
            End If

            ' The reset state stores False when the reading equals PSL_ESTOPRESET_ISSUED and True
            ' for every other value.
            If FLSCTL2DLL.LaserStatus.EstopResetState.varValue = FLCONST2.LaserConstants.OnOffStates.PSL_ESTOPRESET_ISSUED Then
                g_LaserData.booEstopResetState = False
            Else
                g_LaserData.booEstopResetState = True
            End If

            ' The Piltz state and the Piltz error are two separate readings with separate
            ' constants, so one flag can be True while the other is False.
            If FLSCTL2DLL.LaserStatus.PiltzState.varValue = FLCONST2.LaserConstants.OnOffStates.PSL_PILTZ_OK Then
                g_LaserData.booPiltzState = False
            Else
                g_LaserData.booPiltzState = True
            End If

            If FLSCTL2DLL.LaserStatus.PiltzError.varValue = FLCONST2.LaserConstants.OnOffStates.PSL_PILTZ_NO_ERROR Then
                g_LaserData.booPiltzError = False
            Else
                g_LaserData.booPiltzError = True
            End If

            If FLSCTL2DLL.LaserStatus.FCMSState.varValue = FLCONST2.LaserConstants.OnOffStates.PSL_FCMS_OK Then
                g_LaserData.booFCMSState = False
            Else
                g_LaserData.booFCMSState = True
            End If

            ' Only one of two flags is refreshed here. The second configuration updates
            ' booFiberOverTemp, and every other configuration updates FFSInt, which keeps its old
            ' value in the first case.
            If g_LaserData.vhpConfiguration = LaserData.VHP_CONFIGURATION.VHP_SECOND_CONFIGURATION Then
                ' For styles 1 and 3 this is the only write to booFiberOverTemp. Styles 128 and
                ' 129 write it again further down.
                If FLSCTL2DLL.LaserStatus.FiberOverTemp.varValue = FLCONST2.LaserConstants.OnOffStates.VHP1_FOTP_OK Then
                    g_LaserData.booFiberOverTemp = False
                Else
                    g_LaserData.booFiberOverTemp = True
                End If
            Else
                ' The field FFSInt is written here under its plain name, without the boo prefix
                ' the other flags use.
                If FLSCTL2DLL.LaserStatus.FFSInt.varValue = FLCONST2.LaserConstants.OnOffStates.VHP1_FFS_INTEGRATOR_OK Then
                    g_LaserData.FFSInt = False
                Else
                    g_LaserData.FFSInt = True
                End If
            End If

            ' Style 128 adds its work chamber, fiber, safety relay and air conditioning flags on
            ' top of the shared PSL block.
            If g_LaserData.byLaserStyle = 128 Then

                If (FLSCTL2DLL.LaserStatus.WorkChamberIntChan1.varValue = FLCONST2.LaserConstants.OnOffStates.VHP1_WC_INT_CHAN1_OK) Then
                    g_LaserData.booWorkChamberIntChan1 = False
                Else
                    g_LaserData.booWorkChamberIntChan1 = True
                End If

                ' This repeats the comparison made under the second configuration with the same
                ' VHP1_FOTP_OK constant. For style 128 the result matches, but it is now set
                ' whatever the configuration is.
                If FLSCTL2DLL.LaserStatus.FiberOverTemp.varValue = FLCONST2.LaserConstants.OnOffStates.VHP1_FOTP_OK Then
                    g_LaserData.booFiberOverTemp = False
                Else
                    g_LaserData.booFiberOverTemp = True
                End If

                ' The safety relay reference is an ON constant, so True means the relay reading
                ' differs from VHP1_SAFETY_RELAY2_ON.
                If FLSCTL2DLL.LaserStatus.SafetyRelay2State.varValue = FLCONST2.LaserConstants.OnOffStates.VHP1_SAFETY_RELAY2_ON Then
                    g_LaserData.booSafetyRelay2State = False
                Else
                    g_LaserData.booSafetyRelay2State = True
                End If

                If FLSCTL2DLL.LaserStatus.WorkChamberIntChan2.varValue = FLCONST2.LaserConstants.OnOffStates.VHP1_WC_INT_CHAN2_OK Then
                    g_LaserData.booWorkChamberIntChan2 = False
                Else
                    g_LaserData.booWorkChamberIntChan2 = True
                End If

                ' The air conditioning flag is compared with VHP1_AIRCON_OK here, while style 129
                ' uses VHP2_AIRCON_OK.
                If FLSCTL2DLL.LaserStatus.AirconInterlockState.varValue = FLCONST2.LaserConstants.OnOffStates.VHP1_AIRCON_OK Then
                    g_LaserData.booAirconInterlockState = False
                Else
                    g_LaserData.booAirconInterlockState = True
                End If

            ElseIf g_LaserData.byLaserStyle = 129 Then

                ' Style 129 uses VHP2 constants for its own readings. It also adds the cabinet
                ' door and PSU status flags, which no other style sets.
                If FLSCTL2DLL.LaserStatus.NeutralLossInterlockState.varValue = FLCONST2.LaserConstants.OnOffStates.VHP2_NEUTRAL_OK Then
                    g_LaserData.booNeutralLossInterlockState = False
                Else
                    g_LaserData.booNeutralLossInterlockState = True
                End If

                ' For style 129 this write comes after the configuration check above, so the
                ' VHP2_FOTP_OK comparison is the value that remains in booFiberOverTemp.
                If FLSCTL2DLL.LaserStatus.FiberOverTemp.varValue = FLCONST2.LaserConstants.OnOffStates.VHP2_FOTP_OK Then
                    g_LaserData.booFiberOverTemp = False
                Else
                    g_LaserData.booFiberOverTemp = True
                End If

                If FLSCTL2DLL.LaserStatus.AirconInterlockState.varValue = FLCONST2.LaserConstants.OnOffStates.VHP2_AIRCON_OK Then
                    g_LaserData.booAirconInterlockState = False
                Else
                    g_LaserData.booAirconInterlockState = True
                End If

                ' Door logic is reversed on this system
                '   Invert status to work for all partners
                If FLSCTL2DLL.LaserStatus.CabinetDoorsOpen.varValue = FLCONST2.LaserConstants.OnOffStates.VHP2_DOORS_OPEN Then
                    ' Example: a reading equal to VHP2_DOORS_OPEN stores True, and every other
                    ' value stores False. This is the reverse of the pattern used everywhere else
                    ' in the method.
                    g_LaserData.booCabinetDoorsOpen = True
                Else
                    g_LaserData.booCabinetDoorsOpen = False
                End If

                ' A reading equal to VHP2_PSU_DISCHARGED stores False, so True means any other
                ' reading.
                If FLSCTL2DLL.LaserStatus.PSUDischargedStatus.varValue = FLCONST2.LaserConstants.OnOffStates.VHP2_PSU_DISCHARGED Then
                    g_LaserData.booPSUDischargedStatus = False
                Else
                    g_LaserData.booPSUDischargedStatus = True
                End If

                ' The reference here is VHP2_PSU_NOT_READY, so True means the reading is anything
                ' other than that constant.
                If FLSCTL2DLL.LaserStatus.PSUsReadyStatus.varValue = FLCONST2.LaserConstants.OnOffStates.VHP2_PSU_NOT_READY Then
                    g_LaserData.booPSUsReadyStatus = False
                Else
                    g_LaserData.booPSUsReadyStatus = True
                End If
            End If
        ElseIf g_LaserData.byLaserStyle = 130 Then
            ' VHP48 interlocks
            g_LaserData.booExternalInterlockChannel1 = Not (FLSCTL2DLL.LaserStatus.ExternalInterlockChannel1.varValue = FLCONST2.LaserConstants.OnOffStates.VHP3_EXTINT1_OFF)
            ' Style 130 uses the same rule as the If/Else pairs, written as Not of the equality
            ' test. For example, a reading equal to VHP3_EXTINT2_OFF makes the comparison True,
            ' and Not stores False.
            g_LaserData.booExternalInterlockChannel2 = Not (FLSCTL2DLL.LaserStatus.ExternalInterlockChannel2.varValue = FLCONST2.LaserConstants.OnOffStates.VHP3_EXTINT2_OFF)
            ' Like the PSL cooler, this uses an ON constant (VHP3_COOLER_ON) as the value that
            ' gives False.
            g_LaserData.booCoolerInterlock = Not (FLSCTL2DLL.LaserStatus.CoolerInterlock.varValue = FLCONST2.LaserConstants.OnOffStates.VHP3_COOLER_ON)
            g_LaserData.booFiberOverTemp = Not (FLSCTL2DLL.LaserStatus.FiberOverTemp.varValue = FLCONST2.LaserConstants.OnOffStates.VHP3_FOTP_OK)
            g_LaserData.booFCMSInterlock = Not (FLSCTL2DLL.LaserStatus.FCMSInterlock.varValue = FLCONST2.LaserConstants.OnOffStates.VHP3_FCMS_OK)
            ' The safety relay error and the safety relay state are separate flags. One is
            ' compared with a no-error constant and the other with an ON constant.
            g_LaserData.booSafetyRelayError = Not (FLSCTL2DLL.LaserStatus.SafetyRelayError.varValue = FLCONST2.LaserConstants.OnOffStates.VHP3_SAFETY_RELAY_NO_ERROR)
            g_LaserData.booSafetyRelayState = Not (FLSCTL2DLL.LaserStatus.SafetyRelayState.varValue = FLCONST2.LaserConstants.OnOffStates.VHP3_SAFETY_RELAY_ON)
            g_LaserData.booPowerRelayState = Not (FLSCTL2DLL.LaserStatus.PowerRelayState.varValue = FLCONST2.LaserConstants.OnOffStates.VHP3_POWER_RELAY_ON)
            ' The external interlock reset flag is False only while the reading equals
            ' VHP3_EXTINT_RESET_ISSUED.
            g_LaserData.booExternalInterlockResetState = Not (FLSCTL2DLL.LaserStatus.ExternalInterlockResetState.varValue = FLCONST2.LaserConstants.OnOffStates.VHP3_EXTINT_RESET_ISSUED)
        ElseIf g_LaserData.byLaserStyle = 4 Then

            ' Style 4 reuses many PLD1 fields from the styles 0 and 2 branch with the same
            ' constants. It skips the modulator flags and adds contactor, bulk PSU, reset, drive,
            ' monitor and PLD2 readings.
            If FLSCTL2DLL.LaserStatus.PLD1_EmergencyStopState.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_ESTOP_OFF Then
                g_LaserData.booPLD1_EmergencyStopState = False
            Else
                g_LaserData.booPLD1_EmergencyStopState = True
            End If

            ' As in the styles 0 and 2 branch, the emergency stop state, contact fault and contact
            ' warning all compare against PLD_INTERLOCK_ESTOP_OFF.
            If FLSCTL2DLL.LaserStatus.PLD1_EmergencyStopContactFault.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_ESTOP_OFF Then
                g_LaserData.booPLD1_EmergencyStopContactFault = False
            Else
                g_LaserData.booPLD1_EmergencyStopContactFault = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_EmergencyStopContactWarning.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_ESTOP_OFF Then
                g_LaserData.booPLD1_EmergencyStopContactWarning = False
            Else
                g_LaserData.booPLD1_EmergencyStopContactWarning = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_ExternalInterlockState.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_EXTINT_OFF Then
                g_LaserData.booPLD1_ExternalInterlockState = False
            Else
                g_LaserData.booPLD1_ExternalInterlockState = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_ExternalInterlockContactFault.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_EXTINT_OFF Then
                g_LaserData.booPLD1_ExternalInterlockContactFault = False
            Else
                g_LaserData.booPLD1_ExternalInterlockContactFault = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_ExternalInterlockContactWarning.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_EXTINT_OFF Then
                g_LaserData.booPLD1_ExternalInterlockContactWarning = False
            Else
                g_LaserData.booPLD1_ExternalInterlockContactWarning = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_WorkChamberDoorsState.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_DOORS_OFF Then
                g_LaserData.booPLD1_WorkChamberDoorsState = False
            Else
                g_LaserData.booPLD1_WorkChamberDoorsState = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_WorkchamberDoorsContactFault.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_DOORS_OFF Then
                g_LaserData.booPLD1_WorkchamberDoorsContactFault = False
            Else
                g_LaserData.booPLD1_WorkchamberDoorsContactFault = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_WorkchamberDoorsContactWarning.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_DOORS_OFF Then
                g_LaserData.booPLD1_WorkchamberDoorsContactWarning = False
            Else
                g_LaserData.booPLD1_WorkchamberDoorsContactWarning = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_CoolerInterlockState.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_COOL_OK Then
                g_LaserData.booPLD1_CoolerInterlockState = False
            Else
                g_LaserData.booPLD1_CoolerInterlockState = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_KeySwitch.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_KEY_ON Then
                g_LaserData.booPLD1_KeySwitch = False
            Else
                g_LaserData.booPLD1_KeySwitch = True
            End If

            ' Fiber continuity and fiber over-temperature again share PLD_INTERLOCK_FTI_OK, as
            ' they do for styles 0 and 2.
            If FLSCTL2DLL.LaserStatus.PLD1_FiberContinuity.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_FTI_OK Then
                g_LaserData.booPLD1_FiberContinuity = False
            Else
                g_LaserData.booPLD1_FiberContinuity = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_FiberOverTemperature.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_FTI_OK Then
                g_LaserData.booPLD1_FiberOverTemperature = False
            Else
                g_LaserData.booPLD1_FiberOverTemperature = True
            End If

            ' The contactor fault and the two bulk PSU dump flags below each compare against their
            ' own OK constant and are updated only for style 4.
            If FLSCTL2DLL.LaserStatus.PLD1_ContactorFault.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_CONTACTOR_OK Then
                g_LaserData.booPLD1_ContactorFault = False
            Else
                g_LaserData.booPLD1_ContactorFault = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_BulkPSUDumpFault.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_PSU_DUMP_OK Then
                g_LaserData.booPLD1_BulkPSUDumpFault = False
            Else
                g_LaserData.booPLD1_BulkPSUDumpFault = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_BulkPSUDumpOverTemperature.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_PSU_DUMP_OTEMP_OK Then
                g_LaserData.booPLD1_BulkPSUDumpOverTemperature = False
            Else
                g_LaserData.booPLD1_BulkPSUDumpOverTemperature = True
            End If

            ' The reset state and reset status are two separate readings. Each one stores False
            ' only when it equals its own OFF constant.
            If FLSCTL2DLL.LaserStatus.PLD1_EstopResetState.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_ESTOP_RESET_STATE_OFF Then
                g_LaserData.booPLD1_EstopResetState = False
            Else
                g_LaserData.booPLD1_EstopResetState = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_EstopResetStatus.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_ESTOP_RESET_STATUS_OFF Then
                g_LaserData.booPLD1_EstopResetStatus = False
            Else
                g_LaserData.booPLD1_EstopResetStatus = True
            End If

            ' The external PSU disable flag stores False when the reading equals
            ' PLD_INTERLOCK_EPSU_DISABLE_OFF, and True otherwise.
            If FLSCTL2DLL.LaserStatus.PLD1_ExternalPSUDisable.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_EPSU_DISABLE_OFF Then
                g_LaserData.booPLD1_ExternalPSUDisable = False
            Else
                g_LaserData.booPLD1_ExternalPSUDisable = True
            End If

            ' The bulk PSU discharged flag uses an OFF constant, unlike the style 129 discharged
            ' flag, which is compared with a DISCHARGED constant.
            If FLSCTL2DLL.LaserStatus.PLD1_BulkPSUDischarged.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_DISCHARGED_OFF Then
                g_LaserData.booPLD1_BulkPSUDischarged = False
            Else
                g_LaserData.booPLD1_BulkPSUDischarged = True
            End If


            ' The all-on flag is compared with PLD_INTERLOCK_PSU_READY_OFF, so True means any
            ' reading other than that constant.
            If FLSCTL2DLL.LaserStatus.PLD1_BulkPSUsAllOn.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_PSU_READY_OFF Then
                g_LaserData.booPLD1_BulkPSUsAllOn = False
            Else
                g_LaserData.booPLD1_BulkPSUsAllOn = True
            End If


            ' Contactor drive 1 here and contactor drive 2 under PLD2 below each compare against
            ' their own OFF constant.
            If FLSCTL2DLL.LaserStatus.PLD1_ContactorDrive1.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_CONTACTOR_DRIVE1_OFF Then
                g_LaserData.booPLD1_ContactorDrive1 = False
            Else
                g_LaserData.booPLD1_ContactorDrive1 = True
            End If

            ' Both contact monitors use ON constants, so True means the monitor reading is not the
            ' matching CONTACT_MONITOR ON value.
            If FLSCTL2DLL.LaserStatus.PLD1_ContactMonitor1.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_CONTACT_MONITOR1_ON Then
                g_LaserData.booPLD1_ContactMonitor1 = False
            Else
                g_LaserData.booPLD1_ContactMonitor1 = True
            End If

            If FLSCTL2DLL.LaserStatus.PLD1_ContactMonitor2.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_CONTACT_MONITOR2_ON Then
                g_LaserData.booPLD1_ContactMonitor2 = False
            Else
                g_LaserData.booPLD1_ContactMonitor2 = True
            End If

            ' These are the only PLD2 readings in the method. Bulk PSU enable uses an ON constant,
            ' so True means the reading differs from PLD_INTERLOCK_PSU_ENABLE_ON.
            If FLSCTL2DLL.LaserStatus.PLD2_BulkPSUEnable.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_PSU_ENABLE_ON Then
                g_LaserData.booPLD2_BulkPSUEnable = False
            Else
                g_LaserData.booPLD2_BulkPSUEnable = True
            End If

            ' Contactor drive 2 is the last flag for style 4 and the last write the method makes.
            If FLSCTL2DLL.LaserStatus.PLD2_ContactorDrive2.varValue = FLCONST2.LaserConstants.OnOffStates.PLD_INTERLOCK_CONTACTOR_DRIVE2_OFF Then
                g_LaserData.booPLD2_ContactorDrive2 = False
            Else
                g_LaserData.booPLD2_ContactorDrive2 = True
            End If

        End If
    End Sub

End Class
