Partial Class frmSerialComms
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reconciles one stored parameter set with the laser. Every setting goes through the same two
    ''' steps, and the whole set is sent at most once, at the end. A new setting needs both steps,
    ''' in the same order as the others, or its edits are either never sent or overwritten.
    ''' </summary>
    Private Sub UpdateLaserParameterSet(ByRef bytSetNumber As Byte)
        ' Starts False and is only ever set to True, never cleared, so by the end it records
        ' whether any one of the settings below differed. When every demand already equals its
        ' actual, the call still refreshes from the laser but sends nothing. The set number is
        ' only read in this method, so passing it ByRef leaves the caller's variable unchanged.
        Dim bolUpdate As Boolean = False

        ' The same set number indexes both the local store and
        ' FLSCTL2DLL.LaserStatus.ParameterSet, so the two must list their sets in the same order.
        With g_LaserData.clsParameterSetData(bytSetNumber)
            ' A differing demand is how an edit is detected. Copying demand into actual straight
            ' away means the next call finds them equal, so one edit causes one send rather than a
            ' send on every call.
            If .clsSaveName.varActual <> .clsSaveName.varDemand Then
                ' Example: if only the name and the mean power target differ on this call, both
                ' set this flag and both hold their new values with a delay of 10. A single send
                ' then carries both, and every other setting goes out with whatever it holds by
                ' then.
                bolUpdate = True
                ' Example: actual is "A" and demand has been edited to "B". They differ, so actual
                ' becomes "B" and the delay becomes 10. The refresh below is then skipped, and the
                ' send at the end carries "B".
                .clsSaveName.varActual = .clsSaveName.varDemand
                ' This is set before the refresh check below. In this same call that check then
                ' skips the field, so the laser's older reported value cannot overwrite the new
                ' demand before ChangeEntireParameterSet sends it. While the delay stays non-zero,
                ' the field keeps the requested value and ignores what the laser reports.
                .clsSaveName.intUpdateDelay = 10
            End If
            ' A delay of zero means no edit of this field is waiting, so the laser's reported
            ' value is treated as the truth.
            If .clsSaveName.intUpdateDelay = 0 Then
                ' The name is stored as text, while the other settings take the reported value
                ' without conversion.
                .clsSaveName.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsSaveName.varValue.ToString
                ' Demand is overwritten as well as actual. Otherwise, the next call would see them
                ' differ and send the reported value back to the laser as if it were an edit. The
                ' same holds for every setting below.
                .clsSaveName.varDemand = .clsSaveName.varActual
            End If

            ' Same two steps as the name: the edit check first, then the refresh, which only runs
            ' at zero delay.
            If .clsShapeLibraryID.varActual <> .clsShapeLibraryID.varDemand Then
                ' The test compares values; it does not track edit events. If demand was changed
                ' and then changed back to match actual before this call, the two are equal,
                ' nothing is flagged and the delay is left as it was.
                bolUpdate = True
                .clsShapeLibraryID.varActual = .clsShapeLibraryID.varDemand
                ' A new edit while the delay is still above zero sets it back to 10 rather than
                ' adding to it, so the hold restarts from the latest edit. In this method the
                ' delay is only ever set to 10 and compared with zero; nothing here lowers it.
                .clsShapeLibraryID.intUpdateDelay = 10
            End If
            If .clsShapeLibraryID.intUpdateDelay = 0 Then
                ' Unlike the name, the reported value is kept as it arrives, without ToString.
                ' Later edit checks therefore compare demand against a value in whatever form the
                ' laser status holds it.
                .clsShapeLibraryID.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsShapeLibraryID.varValue
                ' Example: a demand of 50 was sent and the delay is back at zero. If the laser now
                ' reports 45, actual and demand both become 45. The next edit check finds them
                ' equal, so 45 is not sent back.
                .clsShapeLibraryID.varDemand = .clsShapeLibraryID.varActual
            End If

            ' Each setting keeps its own delay. A setting still held by its delay carries its
            ' requested value, while one at zero carries what the laser last reported, so a single
            ' send can mix the two.
            If .clsMeanPowerTarget.varActual <> .clsMeanPowerTarget.varDemand Then
                bolUpdate = True
                ' An edit made while this setting's earlier edit is still held is detected too,
                ' because actual then holds the earlier request and a new demand differs from it.
                ' Example: 50 was sent and is held, demand becomes 60, and 60 is flagged and sent.
                .clsMeanPowerTarget.varActual = .clsMeanPowerTarget.varDemand
                .clsMeanPowerTarget.intUpdateDelay = 10
            End If
            ' The refresh runs on every call while the delay is zero, not only when the laser's
            ' value changes. Demand therefore keeps following the laser until the next edit.
            If .clsMeanPowerTarget.intUpdateDelay = 0 Then
                .clsMeanPowerTarget.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsMeanPowerTarget.varValue
                .clsMeanPowerTarget.varDemand = .clsMeanPowerTarget.varActual
            End If

            ' A setting that is still held but not edited on this call does not raise the flag,
            ' since its demand and actual already match. If another setting triggers a send, this
            ' one goes out again with its held request.
            If .clsPeakPowerTarget.varActual <> .clsPeakPowerTarget.varDemand Then
                bolUpdate = True
                .clsPeakPowerTarget.varActual = .clsPeakPowerTarget.varDemand
                .clsPeakPowerTarget.intUpdateDelay = 10
            End If
            ' Swapping these two steps would lose edits made at zero delay. Example: actual is 40
            ' and demand is edited to 50. A refresh run first would copy the laser's 40 into
            ' demand, and the edit check would then find nothing to send.
            If .clsPeakPowerTarget.intUpdateDelay = 0 Then
                .clsPeakPowerTarget.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsPeakPowerTarget.varValue
                .clsPeakPowerTarget.varDemand = .clsPeakPowerTarget.varActual
            End If

            If .clsEnergyTarget.varActual <> .clsEnergyTarget.varDemand Then
                bolUpdate = True
                .clsEnergyTarget.varActual = .clsEnergyTarget.varDemand
                .clsEnergyTarget.intUpdateDelay = 10
            End If
            ' Only a delay of exactly zero allows the refresh. Any other value, including a
            ' negative one, keeps the held value in place.
            If .clsEnergyTarget.intUpdateDelay = 0 Then
                .clsEnergyTarget.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsEnergyTarget.varValue
                .clsEnergyTarget.varDemand = .clsEnergyTarget.varActual
            End If

            If .clsMeanCurrentDemand.varActual <> .clsMeanCurrentDemand.varDemand Then
                bolUpdate = True
                .clsMeanCurrentDemand.varActual = .clsMeanCurrentDemand.varDemand
                .clsMeanCurrentDemand.intUpdateDelay = 10
            End If
            If .clsMeanCurrentDemand.intUpdateDelay = 0 Then
                .clsMeanCurrentDemand.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsMeanCurrentDemand.varValue
                .clsMeanCurrentDemand.varDemand = .clsMeanCurrentDemand.varActual
            End If

            If .clsPeakCurrentDemand.varActual <> .clsPeakCurrentDemand.varDemand Then
                bolUpdate = True
                .clsPeakCurrentDemand.varActual = .clsPeakCurrentDemand.varDemand
                .clsPeakCurrentDemand.intUpdateDelay = 10
            End If
            ' Example across calls: demand 30 is sent with a delay of 10. While the delay stays
            ' above zero, a report of 28 from the laser is ignored and 30 stays in place. Once the
            ' delay is back at zero, 28 replaces both values.
            If .clsPeakCurrentDemand.intUpdateDelay = 0 Then
                .clsPeakCurrentDemand.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsPeakCurrentDemand.varValue
                .clsPeakCurrentDemand.varDemand = .clsPeakCurrentDemand.varActual
            End If

            If .clsModulationWidth.varActual <> .clsModulationWidth.varDemand Then
                bolUpdate = True
                .clsModulationWidth.varActual = .clsModulationWidth.varDemand
                .clsModulationWidth.intUpdateDelay = 10
            End If
            If .clsModulationWidth.intUpdateDelay = 0 Then
                .clsModulationWidth.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsModulationWidth.varValue
                .clsModulationWidth.varDemand = .clsModulationWidth.varActual
            End If

            If .clsModulationFrequency.varActual <> .clsModulationFrequency.varDemand Then
                bolUpdate = True
                .clsModulationFrequency.varActual = .clsModulationFrequency.varDemand
                .clsModulationFrequency.intUpdateDelay = 10
            End If
            If .clsModulationFrequency.intUpdateDelay = 0 Then
                .clsModulationFrequency.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsModulationFrequency.varValue
                .clsModulationFrequency.varDemand = .clsModulationFrequency.varActual
            End If

            ' Ramp up and ramp down are handled independently. Nothing in this method compares one
            ' with the other or with any other setting, so each is sent exactly as its demand
            ' holds it.
            If .clsRampUpTime.varActual <> .clsRampUpTime.varDemand Then
                bolUpdate = True
                .clsRampUpTime.varActual = .clsRampUpTime.varDemand
                .clsRampUpTime.intUpdateDelay = 10
            End If
            If .clsRampUpTime.intUpdateDelay = 0 Then
                .clsRampUpTime.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsRampUpTime.varValue
                .clsRampUpTime.varDemand = .clsRampUpTime.varActual
            End If

            If .clsRampDownTime.varActual <> .clsRampDownTime.varDemand Then
                bolUpdate = True
                .clsRampDownTime.varActual = .clsRampDownTime.varDemand
                .clsRampDownTime.intUpdateDelay = 10
            End If
            If .clsRampDownTime.intUpdateDelay = 0 Then
                .clsRampDownTime.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsRampDownTime.varValue
                .clsRampDownTime.varDemand = .clsRampDownTime.varActual
            End If

            ' The three peak gains and the three mean gains each keep their own delay. Editing one
            ' gain therefore holds only that gain, while the other five keep following the laser.
            If .clsPeakPropGain.varActual <> .clsPeakPropGain.varDemand Then
                bolUpdate = True
                .clsPeakPropGain.varActual = .clsPeakPropGain.varDemand
                .clsPeakPropGain.intUpdateDelay = 10
            End If
            If .clsPeakPropGain.intUpdateDelay = 0 Then
                .clsPeakPropGain.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsPeakPropGain.varValue
                .clsPeakPropGain.varDemand = .clsPeakPropGain.varActual
            End If

            If .clsPeakIntegGain.varActual <> .clsPeakIntegGain.varDemand Then
                bolUpdate = True
                .clsPeakIntegGain.varActual = .clsPeakIntegGain.varDemand
                .clsPeakIntegGain.intUpdateDelay = 10
            End If
            If .clsPeakIntegGain.intUpdateDelay = 0 Then
                .clsPeakIntegGain.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsPeakIntegGain.varValue
                .clsPeakIntegGain.varDemand = .clsPeakIntegGain.varActual
            End If

            If .clsPeakDerivGain.varActual <> .clsPeakDerivGain.varDemand Then
                bolUpdate = True
                .clsPeakDerivGain.varActual = .clsPeakDerivGain.varDemand
                .clsPeakDerivGain.intUpdateDelay = 10
            End If
            If .clsPeakDerivGain.intUpdateDelay = 0 Then
                .clsPeakDerivGain.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsPeakDerivGain.varValue
                .clsPeakDerivGain.varDemand = .clsPeakDerivGain.varActual
            End If

            If .clsMeanPropGain.varActual <> .clsMeanPropGain.varDemand Then
                bolUpdate = True
                .clsMeanPropGain.varActual = .clsMeanPropGain.varDemand
                .clsMeanPropGain.intUpdateDelay = 10
            End If
            If .clsMeanPropGain.intUpdateDelay = 0 Then
                .clsMeanPropGain.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsMeanPropGain.varValue
                .clsMeanPropGain.varDemand = .clsMeanPropGain.varActual
            End If

            If .clsMeanIntegGain.varActual <> .clsMeanIntegGain.varDemand Then
                bolUpdate = True
                .clsMeanIntegGain.varActual = .clsMeanIntegGain.varDemand
                .clsMeanIntegGain.intUpdateDelay = 10
            End If
            If .clsMeanIntegGain.intUpdateDelay = 0 Then
                .clsMeanIntegGain.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsMeanIntegGain.varValue
                .clsMeanIntegGain.varDemand = .clsMeanIntegGain.varActual
            End If

            If .clsMeanDerivGain.varActual <> .clsMeanDerivGain.varDemand Then
                bolUpdate = True
                .clsMeanDerivGain.varActual = .clsMeanDerivGain.varDemand
                .clsMeanDerivGain.intUpdateDelay = 10
            End If
            If .clsMeanDerivGain.intUpdateDelay = 0 Then
                .clsMeanDerivGain.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsMeanDerivGain.varValue
                .clsMeanDerivGain.varDemand = .clsMeanDerivGain.varActual
            End If

            If .clsHighPowerTrip.varActual <> .clsHighPowerTrip.varDemand Then
                bolUpdate = True
                .clsHighPowerTrip.varActual = .clsHighPowerTrip.varDemand
                .clsHighPowerTrip.intUpdateDelay = 10
            End If
            If .clsHighPowerTrip.intUpdateDelay = 0 Then
                .clsHighPowerTrip.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsHighPowerTrip.varValue
                .clsHighPowerTrip.varDemand = .clsHighPowerTrip.varActual
            End If

            If .clsLowPowerTrip.varActual <> .clsLowPowerTrip.varDemand Then
                bolUpdate = True
                .clsLowPowerTrip.varActual = .clsLowPowerTrip.varDemand
                .clsLowPowerTrip.intUpdateDelay = 10
            End If
            If .clsLowPowerTrip.intUpdateDelay = 0 Then
                ' Example with two settings: the low trip is held at 5 and the high trip is
                ' refreshed to 20 from the laser. A send triggered by any edit in this call
                ' carries 5 and 20 together.
                .clsLowPowerTrip.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsLowPowerTrip.varValue
                .clsLowPowerTrip.varDemand = .clsLowPowerTrip.varActual
            End If

            ' The external and internal mode settings below are separate settings, each with its
            ' own demand, actual and delay. An edit to one does not touch its counterpart.
            If .clsExternalVariMode.varActual <> .clsExternalVariMode.varDemand Then
                bolUpdate = True
                .clsExternalVariMode.varActual = .clsExternalVariMode.varDemand
                .clsExternalVariMode.intUpdateDelay = 10
            End If
            If .clsExternalVariMode.intUpdateDelay = 0 Then
                .clsExternalVariMode.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsExternalVariMode.varValue
                .clsExternalVariMode.varDemand = .clsExternalVariMode.varActual
            End If

            If .clsExternalSimmerMode.varActual <> .clsExternalSimmerMode.varDemand Then
                bolUpdate = True
                .clsExternalSimmerMode.varActual = .clsExternalSimmerMode.varDemand
                .clsExternalSimmerMode.intUpdateDelay = 10
            End If
            If .clsExternalSimmerMode.intUpdateDelay = 0 Then
                .clsExternalSimmerMode.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsExternalSimmerMode.varValue
                .clsExternalSimmerMode.varDemand = .clsExternalSimmerMode.varActual
            End If

            If .clsExternalPowerControlEnabled.varActual <> .clsExternalPowerControlEnabled.varDemand Then
                bolUpdate = True
                .clsExternalPowerControlEnabled.varActual = .clsExternalPowerControlEnabled.varDemand
                .clsExternalPowerControlEnabled.intUpdateDelay = 10
            End If
            If .clsExternalPowerControlEnabled.intUpdateDelay = 0 Then
                .clsExternalPowerControlEnabled.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsExternalPowerControlEnabled.varValue
                .clsExternalPowerControlEnabled.varDemand = .clsExternalPowerControlEnabled.varActual
            End If

            If .clsExternalTriggerEnabled.varActual <> .clsExternalTriggerEnabled.varDemand Then
                bolUpdate = True
                .clsExternalTriggerEnabled.varActual = .clsExternalTriggerEnabled.varDemand
                .clsExternalTriggerEnabled.intUpdateDelay = 10
            End If
            If .clsExternalTriggerEnabled.intUpdateDelay = 0 Then
                .clsExternalTriggerEnabled.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsExternalTriggerEnabled.varValue
                .clsExternalTriggerEnabled.varDemand = .clsExternalTriggerEnabled.varActual
            End If

            If .clsVariMode.varActual <> .clsVariMode.varDemand Then
                bolUpdate = True
                .clsVariMode.varActual = .clsVariMode.varDemand
                .clsVariMode.intUpdateDelay = 10
            End If
            If .clsVariMode.intUpdateDelay = 0 Then
                .clsVariMode.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsVariMode.varValue
                .clsVariMode.varDemand = .clsVariMode.varActual
            End If

            If .clsSimmerMode.varActual <> .clsSimmerMode.varDemand Then
                bolUpdate = True
                .clsSimmerMode.varActual = .clsSimmerMode.varDemand
                .clsSimmerMode.intUpdateDelay = 10
            End If
            If .clsSimmerMode.intUpdateDelay = 0 Then
                .clsSimmerMode.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsSimmerMode.varValue
                .clsSimmerMode.varDemand = .clsSimmerMode.varActual
            End If

            ' Each setting's edit check and refresh run before the next setting is looked at, so
            ' earlier settings are already refreshed when a later one is checked. This order does
            ' not change what is sent, because the send waits until all of them are done.
            If .clsExternalPowerControlMode.varActual <> .clsExternalPowerControlMode.varDemand Then
                bolUpdate = True
                .clsExternalPowerControlMode.varActual = .clsExternalPowerControlMode.varDemand
                .clsExternalPowerControlMode.intUpdateDelay = 10
            End If
            If .clsExternalPowerControlMode.intUpdateDelay = 0 Then
                .clsExternalPowerControlMode.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsExternalPowerControlMode.varValue
                .clsExternalPowerControlMode.varDemand = .clsExternalPowerControlMode.varActual
            End If

            If .clsExternalTriggerMode.varActual <> .clsExternalTriggerMode.varDemand Then
                bolUpdate = True
                .clsExternalTriggerMode.varActual = .clsExternalTriggerMode.varDemand
                .clsExternalTriggerMode.intUpdateDelay = 10
            End If
            If .clsExternalTriggerMode.intUpdateDelay = 0 Then
                .clsExternalTriggerMode.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsExternalTriggerMode.varValue
                .clsExternalTriggerMode.varDemand = .clsExternalTriggerMode.varActual
            End If

            If .clsFibrePierceEnabled.varActual <> .clsFibrePierceEnabled.varDemand Then
                bolUpdate = True
                .clsFibrePierceEnabled.varActual = .clsFibrePierceEnabled.varDemand
                .clsFibrePierceEnabled.intUpdateDelay = 10
            End If
            ' A demand edited between calls is always seen by the edit check above before this
            ' refresh can run. At zero delay, the refresh therefore only ever replaces demands
            ' that already matched actual.
            If .clsFibrePierceEnabled.intUpdateDelay = 0 Then
                .clsFibrePierceEnabled.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsFibrePierceEnabled.varValue
                .clsFibrePierceEnabled.varDemand = .clsFibrePierceEnabled.varActual
            End If

            ' This is the last setting checked before the send decision. A new setting's two steps
            ' belong above the timestamp copy and the send, so that its edit can still raise the
            ' flag and be carried in this call's send.
            If .clsParameterSetChangeRampTime.varActual <> .clsParameterSetChangeRampTime.varDemand Then
                bolUpdate = True
                .clsParameterSetChangeRampTime.varActual = .clsParameterSetChangeRampTime.varDemand
                .clsParameterSetChangeRampTime.intUpdateDelay = 10
            End If
            If .clsParameterSetChangeRampTime.intUpdateDelay = 0 Then
                ' After this last refresh, each setting in the local set holds either its held
                ' request or the laser's latest report. No setting is changed again in this method
                ' before the send decision.
                .clsParameterSetChangeRampTime.varActual = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).clsParameterSetChangeRampTime.varValue
                .clsParameterSetChangeRampTime.varDemand = .clsParameterSetChangeRampTime.varActual
            End If

            ' Copied on every call, whether or not any setting was refreshed. It therefore
            ' reflects the laser's own timestamp, not when these settings last changed.
            .datLastUpdated = FLSCTL2DLL.LaserStatus.ParameterSet(bytSetNumber).LastUpdated

            ' Set if any one setting differed. The whole set is then sent, including the unchanged
            ' settings, which by now hold their last known values.
            If bolUpdate Then
                ' Called once, after every setting has been checked. Several edits made since the
                ' last call therefore go out together in a single send.
                ChangeEntireParameterSet(bytSetNumber)
            End If
        End With
    End Sub

End Class
