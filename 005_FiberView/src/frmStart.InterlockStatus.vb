' Reads the interlock status report for the current laser from the laser server and copies each
' flag into shared Boolean fields of modLaserDefs, where other code reads them.
' ReadInterlockStatus makes one server call using the network ID held in modLaserDefs. It then
' uses byLaserStyle from the same server connection to choose which report slots to read, so the
' report and the style must describe the same laser. If the call throws, control passes to
' HandleLostServerConnection and no field is changed. Fields that belong to a branch not taken
' keep the values they held from earlier calls.
Option Explicit On
Imports FLCONST2.LaserConstants
Imports FLCONST2.LaserConstants.InterlockStatsReportArrayIndexes
Imports LaserData
Imports PRIRIVIK


Partial Public Class frmStart
    Inherits System.Windows.Forms.Form

#Region " mscomm1_OnComm"

    ''' <summary>
    ''' The index constants come from InterlockStatsReportArrayIndexes, so a constant used in
    ''' several branches always reads the same slot. The style branch only decides which slots are
    ''' read and which fields receive them.
    ''' </summary>
    Private Sub ReadInterlockStatus()

        'The following code was moved from the ReadInterlockStatusReport() function

        Dim MyArray As Object = Nothing

        ' The report is held as Object, so each MyArray(index) below is a late-bound element read,
        ' and each element is converted to Boolean when it is assigned. An element that cannot be
        ' converted raises an exception here, outside this Try.
        Try
            MyArray = LaserServerConnection.LaserData.ReadInterlockStatusReport(modLaserDefs.bytLaserNetworkIDNumber)
        Catch
            ' Any exception from the read is treated as a lost connection, whatever its cause.
            HandleLostServerConnection()
            ' Returning at once keeps every flag at its previous value instead of indexing into a
            ' report that was never filled.
            Exit Sub
        End Try

        ' Styles are tested one after another against the same byLaserStyle. A value not named in
        ' any test, such as 5, falls through to the final Else and gets only the basic PLD1 flags.
        If (LaserServerConnection.LaserData.byLaserStyle = 0 Or LaserServerConnection.LaserData.byLaserStyle = 2) Then
            'AS 1.5 and 3.2 system interlocks states
            modLaserDefs.booPLD1_EmergencyStopState = MyArray(EmergencyStopIndex)
            modLaserDefs.booPLD1_ExternalInterlockState = MyArray(ExternalInterlockIndex)
            modLaserDefs.booPLD1_WorkChamberDoorsState = MyArray(WorkChamberDoorsIndex)
            modLaserDefs.booPLD1_FiberContinuity = MyArray(FiberContinuityIndex)
            modLaserDefs.booPLD1_FiberOverTemperature = MyArray(FiberOverTemperatureIndex)
            modLaserDefs.booPLD1_KeySwitch = MyArray(KeySwitchIndex)
            modLaserDefs.booPLD1_EmergencyStopContactWarning = MyArray(EmergencyStopContactWarningIndex)
            modLaserDefs.booPLD1_ExternalInterlockContactWarning = MyArray(ExternalInterlockContactWarningIndex)
            modLaserDefs.booPLD1_WorkchamberDoorsContactWarning = MyArray(WorkchamberDoorsContactWarningIndex)
            ' The modulator fault and temperature flags are read only in this branch and the final
            ' Else. The iX branch below reads contactor and bulk PSU flags in their place.
            modLaserDefs.booPLD1_Modulator1Fault = MyArray(Modulator1FaultIndex)
            modLaserDefs.booPLD1_Modulator2Fault = MyArray(Modulator2FaultIndex)
            modLaserDefs.booPLD1_Modulator1OverTemperature = MyArray(Modulator1OverTemperatureIndex)
            modLaserDefs.booPLD1_Modulator2OverTemperature = MyArray(Modulator2OverTemperatureIndex)
            modLaserDefs.booPLD1_EmergencyStopContactFault = MyArray(EmergencyStopContactFaultIndex)
            modLaserDefs.booPLD1_ExternalInterlockContactFault = MyArray(ExternalInterlockContactFaultIndex)
            modLaserDefs.booPLD1_WorkchamberDoorsContactFault = MyArray(WorkchamberDoorsContactFaultIndex)
            ' The PLD1 branches store the cooler flag in booPLD1_CoolerInterlockState from
            ' CoolerInterlockIndex. The PIC and style 130 branches fill booCoolerInterlock from
            ' PICCoolerInterlockIndex instead, so a reader must pick the field that matches the
            ' style.
            modLaserDefs.booPLD1_CoolerInterlockState = MyArray(CoolerInterlockIndex)

        ElseIf (LaserServerConnection.LaserData.byLaserStyle = 4) Then   'iX Series
            modLaserDefs.booPLD1_EmergencyStopState = MyArray(EmergencyStopIndex)
            modLaserDefs.booPLD1_ExternalInterlockState = MyArray(ExternalInterlockIndex)
            modLaserDefs.booPLD1_WorkChamberDoorsState = MyArray(WorkChamberDoorsIndex)
            modLaserDefs.booPLD1_FiberContinuity = MyArray(FiberContinuityIndex)
            modLaserDefs.booPLD1_FiberOverTemperature = MyArray(FiberOverTemperatureIndex)
            modLaserDefs.booPLD1_KeySwitch = MyArray(KeySwitchIndex)
            modLaserDefs.booPLD1_EmergencyStopContactWarning = MyArray(EmergencyStopContactWarningIndex)
            modLaserDefs.booPLD1_ExternalInterlockContactWarning = MyArray(ExternalInterlockContactWarningIndex)
            modLaserDefs.booPLD1_WorkchamberDoorsContactWarning = MyArray(WorkchamberDoorsContactWarningIndex)
            modLaserDefs.booPLD1_EmergencyStopContactFault = MyArray(EmergencyStopContactFaultIndex)
            modLaserDefs.booPLD1_ExternalInterlockContactFault = MyArray(ExternalInterlockContactFaultIndex)
            modLaserDefs.booPLD1_WorkchamberDoorsContactFault = MyArray(WorkchamberDoorsContactFaultIndex)
            modLaserDefs.booPLD1_ContactorFault = MyArray(ContactorFaultIndex)
            modLaserDefs.booPLD1_BulkPSUDumpFault = MyArray(BulkPSUDumpFaultIndex)
            modLaserDefs.booPLD1_ExternalPSUDisable = MyArray(ExternalPsuDisableIndex)
            modLaserDefs.booPLD1_BulkPSUDischarged = MyArray(BulkPsuDischargedIndex)
            modLaserDefs.booPLD1_BulkPSUsAllOn = MyArray(BulkPSUAllOnIndex)
            modLaserDefs.booPLD1_CoolerInterlockState = MyArray(CoolerInterlockIndex)
            modLaserDefs.booPLD1_BulkPSUDumpOverTemperature = MyArray(BulkPSUDumpOverTemperatureIndex)
            modLaserDefs.booPLD1_EstopResetState = MyArray(EstopResetButtonIndex)
            modLaserDefs.booPLD1_EstopResetStatus = MyArray(EstopResetStatusIndex)
            modLaserDefs.booPLD1_ContactorDrive1 = MyArray(ContactorDrive1Index)
            modLaserDefs.booPLD1_ContactMonitor1 = MyArray(ContactMonitor1Index)
            modLaserDefs.booPLD1_ContactMonitor2 = MyArray(ContactMonitor2Index)
            modLaserDefs.booPLD1_WorkChamberDoorsOutAlarm = MyArray(WorkChamberDoorsOutAlarmIndex)

            ' These two slots come from the same report but go into PLD2 fields, so one report
            ' fills both the PLD1 and PLD2 sets for this style.
            modLaserDefs.booPLD2_ContactorDrive2 = MyArray(ContactorDrive2Index)
            modLaserDefs.booPLD2_BulkPSUEnable = MyArray(BulkPSUEnableIndex)

        ElseIf (LaserServerConnection.LaserData.byLaserStyle = 1 Or LaserServerConnection.LaserData.byLaserStyle = 3 Or LaserServerConnection.LaserData.byLaserStyle = 128 Or LaserServerConnection.LaserData.byLaserStyle = 129) Then
            'PIC System Interlocks

            'use flreport_e enumeration for indexing into the interlock array
            modLaserDefs.booEstopChannel1 = MyArray(EstopChan1Index)
            modLaserDefs.booEstopChannel2 = MyArray(EstopChan2Index)
            modLaserDefs.booExternalInterlockChannel1 = MyArray(ExternalInterlockChan1Index)
            modLaserDefs.booExternalInterlockChannel2 = MyArray(ExternalInterlockChan2Index)
            modLaserDefs.booBDIInterlockChannel1 = MyArray(BDIInterlockChan1Index)
            modLaserDefs.booBDIInterlockChannel2 = MyArray(BDIInterlockChan2Index)
            modLaserDefs.booKeyswitch = MyArray(KeySwitchStatusIndex)
            modLaserDefs.booCoolerInterlock = MyArray(PICCoolerInterlockIndex)
            modLaserDefs.booModulatorState = MyArray(ModulatorInterlockIndex)
            modLaserDefs.booEstopResetState = MyArray(PICEstopResetButtonIndex)
            modLaserDefs.booPiltzState = MyArray(PiltzIndex)
            modLaserDefs.booPiltzError = MyArray(PiltzErrorIndex)
            modLaserDefs.booFCMSState = MyArray(FCMSStateIndex)
            modLaserDefs.booFiberOverTemp = MyArray(FiberOverTempIndex)

            ' Styles 128 and 129 add to the PIC set rather than replace it. They run the fourteen
            ' reads above and then these, and style 129 reads five more, while styles 1 and 3 stop
            ' after the fourteen.
            If LaserServerConnection.LaserData.byLaserStyle = 128 Or LaserServerConnection.LaserData.byLaserStyle = 129 Then
                modLaserDefs.booSafetyRelay2State = MyArray(SafetyRelay2Index)
                modLaserDefs.booAirconInterlockState = MyArray(AirConditioningInterlockIndex)
                modLaserDefs.booWorkChamberIntChan1 = MyArray(workChamberInterlockChan1Index)
                modLaserDefs.booWorkChamberIntChan2 = MyArray(workChamberInterlockChan2Index)
                modLaserDefs.booFiberOverTemp = MyArray(FiberOverTempIndex)

                If LaserServerConnection.LaserData.byLaserStyle = 129 Then
                    modLaserDefs.booFFS = MyArray(FFSIndex)
                    ' The stored field and the index have different names. The value stored is
                    ' whatever sits at ModDriverInterlockIndex.
                    modLaserDefs.booNeutralLossInterlockState = MyArray(ModDriverInterlockIndex)
                    modLaserDefs.booCabinetDoorsOpen = MyArray(CabinetDoorsIndex)
                    modLaserDefs.booPSUDischargedStatus = MyArray(PSUDischargedIndex)
                    modLaserDefs.booPSUsReadyStatus = MyArray(PSUReadIndex)
                End If
            End If

        ElseIf (LaserServerConnection.LaserData.byLaserStyle = 130) Then

            ' Style 130 reuses some PIC index constants but reads no Estop, BDI or keyswitch
            ' channels. booEstopChannel1 and similar fields keep whatever an earlier call left in
            ' them.
            modLaserDefs.booExternalInterlockChannel1 = MyArray(ExternalInterlockChan1Index)
            modLaserDefs.booExternalInterlockChannel2 = MyArray(ExternalInterlockChan2Index)
            modLaserDefs.booCoolerInterlock = MyArray(PICCoolerInterlockIndex)
            modLaserDefs.booFiberOverTemp = MyArray(FiberOverTempIndex)
            modLaserDefs.booFCMSInterlock = MyArray(FCMSInterlockIndex)
            modLaserDefs.booSafetyRelayError = MyArray(SafetyRelay1ErrorIndex)
            modLaserDefs.booSafetyRelayState = MyArray(SafetyRelay1Index)
            modLaserDefs.booPowerRelayState = MyArray(PowerRelayIndex)
            modLaserDefs.booExternalInterlockResetState = MyArray(ExternalInterlockResetIndex)

        Else
            ' This fallback serves any style value not tested above and reads six basic PLD1
            ' flags. Other PLD1 fields, such as the contact warnings, keep their earlier values.
            modLaserDefs.booPLD1_EmergencyStopState = MyArray(EmergencyStopIndex)
            modLaserDefs.booPLD1_ExternalInterlockState = MyArray(ExternalInterlockIndex)
            modLaserDefs.booPLD1_KeySwitch = MyArray(KeySwitchIndex)
            modLaserDefs.booPLD1_FiberOverTemperature = MyArray(FiberOverTemperatureIndex)
            modLaserDefs.booPLD1_Modulator1Fault = MyArray(Modulator1FaultIndex)
            modLaserDefs.booPLD1_WorkChamberDoorsState = MyArray(WorkChamberDoorsIndex)

        End If

    End Sub

#End Region

End Class
