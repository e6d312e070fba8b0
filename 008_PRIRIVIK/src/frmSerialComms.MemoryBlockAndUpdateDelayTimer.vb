' Refreshes the host-side laser data model, g_LaserData, from the comms library on every tick of
' tmrUpdateDelay. Once the controller is connected and firmware version information is known, the
' tick handler runs a fixed sequence of update routines. One of them is UpdateMemoryBlockReadData,
' which copies the main memory read block, a four-entry spare block and five variable-length
' partitions. The handler then counts down the intUpdateDelay field of many settings by one per
' tick. Two read-only properties give other code the library's memory contents list and the comms
' controller object itself.
Option Strict Off
Option Explicit On

Partial Friend Class frmSerialComms
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies memory blocks held by the comms library into g_LaserData, and is called once per
    ''' timer tick after the other status updates. The main block and the spare block are copied
    ''' only when the reported main length is non-zero. Each of the five partitions is checked and
    ''' copied on its own, so one partition may be refreshed while another keeps its earlier
    ''' contents.
    ''' </summary>
    Private Sub UpdateMemoryBlockReadData()

        ' Partition lengths are kept in locals until the end of the method, so the combined length
        ' at the bottom uses the same values that controlled the copies.
        Dim intMemP1Length, intMemP2Length, intMemP3Length, intMemP4Length, intMemP5Length As Integer

        ' Being a Short, this index limits every loop in this method to indices up to 32767.
        Dim intArrayIndex As Short


        ' The length is stored even when it is zero. Readers of intMemoryReadBlockLength then see
        ' zero, while the previously copied block data stays in place.
        g_LaserData.intMemoryReadBlockLength = FLSCTL2DLL.LaserStatus.MemoryReadBlockLength.varValue

        If (g_LaserData.intMemoryReadBlockLength <> 0) Then
            ' The bound is inclusive, so intMemoryReadBlockLength + 1 entries are copied. For a
            ' length of 8, indices 0 to 8 are read, and both the library's block and
            ' IntMemoryReadBlockData must hold at least that many.
            For intArrayIndex = 0 To g_LaserData.intMemoryReadBlockLength
                g_LaserData.IntMemoryReadBlockData(intArrayIndex) = FLSCTL2DLL.LaserStatus.MemoryReadBlock(intArrayIndex).varValue
            Next intArrayIndex


            ' The spare block has a fixed four entries, 0 to 3, and is refreshed only alongside a
            ' non-zero main block.
            For intArrayIndex = 0 To 3
                g_LaserData.bytMemorySpareBlock(intArrayIndex) = FLSCTL2DLL.LaserStatus.MemorySpareBlock(intArrayIndex).varValue
            Next intArrayIndex

        End If

        ' Each partition length is fetched fresh. A zero or negative length skips both the resize
        ' and the copy, leaving that partition's earlier array as it was.
        intMemP1Length = FLSCTL2DLL.LaserStatus.GetMemP1Length
        If (intMemP1Length > 0) Then
            ' Unlike the main block, the partition loops use an exclusive bound. A length of 5
            ' copies indices 0 to 4, after ResizeMemP1 has been given that length.
            g_LaserData.ResizeMemP1(intMemP1Length)
            For intArrayIndex = 0 To intMemP1Length - 1
                g_LaserData.IntMemoryP1ReadBlockData(intArrayIndex) = FLSCTL2DLL.LaserStatus.MemoryBlockP1(intArrayIndex).varValue
            Next intArrayIndex
        End If

        ' Partitions 2 to 5 repeat the partition 1 pattern, each with its own length getter,
        ' resize routine and destination array.
        intMemP2Length = FLSCTL2DLL.LaserStatus.GetMemP2Length
        If (intMemP2Length > 0) Then
            g_LaserData.ResizeMemP2(intMemP2Length)
            For intArrayIndex = 0 To intMemP2Length - 1
                g_LaserData.IntMemoryP2ReadBlockData(intArrayIndex) = FLSCTL2DLL.LaserStatus.MemoryBlockP2(intArrayIndex).varValue
            Next intArrayIndex
        End If

        intMemP3Length = FLSCTL2DLL.LaserStatus.GetMemP3Length
        If (intMemP3Length > 0) Then
            g_LaserData.ResizeMemP3(intMemP3Length)
            For intArrayIndex = 0 To intMemP3Length - 1
                g_LaserData.IntMemoryP3ReadBlockData(intArrayIndex) = FLSCTL2DLL.LaserStatus.MemoryBlockP3(intArrayIndex).varValue
            Next intArrayIndex
        End If

        intMemP4Length = FLSCTL2DLL.LaserStatus.GetMemP4Length
        If (intMemP4Length > 0) Then
            g_LaserData.ResizeMemP4(intMemP4Length)
            For intArrayIndex = 0 To intMemP4Length - 1
                g_LaserData.IntMemoryP4ReadBlockData(intArrayIndex) = FLSCTL2DLL.LaserStatus.MemoryBlockP4(intArrayIndex).varValue
            Next intArrayIndex
        End If

        intMemP5Length = FLSCTL2DLL.LaserStatus.GetMemP5Length
        If (intMemP5Length > 0) Then
            g_LaserData.ResizeMemP5(intMemP5Length)
            For intArrayIndex = 0 To intMemP5Length - 1
                g_LaserData.IntMemoryP5ReadBlockData(intArrayIndex) = FLSCTL2DLL.LaserStatus.MemoryBlockP5(intArrayIndex).varValue
            Next intArrayIndex
        End If

        ' The combined figure adds each partition's length minus one, matching the main block's
        ' convention in which the stored length is the last index. With all five lengths at 4, the
        ' result is 3 × 5 = 15. It uses the lengths fetched in this call, whether or not their
        ' partitions were copied.
        g_LaserData.intMemoryPxReadBlockLength = intMemP1Length - 1 + (intMemP2Length - 1) + (intMemP3Length - 1) + (intMemP4Length - 1) + (intMemP5Length - 1)

    End Sub


    ''' <summary>
    ''' Gives callers the library's MemoryContents list straight from FLSCTL2.StatusRecords, without
    ''' going through g_LaserData.
    ''' </summary>
    Public ReadOnly Property ReadMemoryContents() As Collections.Generic.List(Of Byte)
        Get
            ReadMemoryContents = FLSCTL2.StatusRecords.MemoryContents
        End Get
    End Property

    ''' <summary>
    ''' Drives the whole periodic refresh: each tick pulls status into g_LaserData and then ages
    ''' every pending update delay by one tick. Nothing happens until
    ''' m_booSerialCommsControllerConnected is set, so delays do not count down while disconnected.
    ''' </summary>
    Private Sub tmrUpdateDelay_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrUpdateDelay.Tick
        Dim intActiveParameterSet As Byte

        If (Not m_booSerialCommsControllerConnected) Then
            Exit Sub 'Not required if receive buffer has not received a complete response from the laser back to the host
        End If

        ' The active set number is captured before UpdateLaserVariables runs, so the parameter-set
        ' delays decremented below belong to the set that was active at the start of the tick. The
        ' variable is a Byte and is later reused as the counter for the interface, shape and
        ' process-cycle loops. Those loops must therefore stay after the parameter-set block and
        ' keep their bounds within 0 to 255.
        intActiveParameterSet = g_LaserData.intActiveParameterSetNumber.varActual

        ' Or does not short-circuit, so the string comparison also runs when the version is
        ' Nothing; VB's = treats a Nothing string as empty, so the comparison yields False instead
        ' of failing. While the version is missing or "0", only hardware information is refreshed
        ' and no delay counts down. This makes the first ticks after a connection fetch
        ' identification before anything else.
        If (IsNothing(g_LaserData.FLCC_DSP_Software(1).strVersion) = True Or (g_LaserData.FLCC_DSP_Software(1).strVersion = "0")) Then
            ' this forces a new laser update when a new laser is connected 
            UpdateHardwareInformation()
        Else

            ' Analogue diagnostics are copied straight from the library, ahead of the update
            ' routines, on every tick that passes the version check.
            g_LaserData.AnDiags = FLSCTL2DLL.LaserStatus.AnDiags
            ' The update routines run in a fixed order, with memory block data last.
            ' UpdateHardwareInformation is called in both branches, so hardware details keep
            ' refreshing after the first fetch.
            UpdateLaserVariables()
            UpdateSerialConnectionStatus()
            UpdateHardwareInformation()
            UpdateMachineInterfaceInformation()
            UpdateLibraryShapeInformation()
            UpdateInterlockStatusInformation()
            UpdateProtectionStatusInformation()
            UpdateMemoryBlockReadData()
            ' During a download to the laser, the shutter, modulator and module diagnostics and
            ' the timelock reading are all skipped, while the status updates above still run.
            If (m_boolDownLoadingToLaser <> True) Then
                UpdateShutterDiagnostics()
                ' Laser style selects the extra diagnostics. Styles 1 and 3 refresh modulator
                ' diagnostics; 128 and 129 refresh laser module diagnostics and timelock
                ' compliance; 130 refreshes timelock compliance only. Any other style gets shutter
                ' diagnostics alone.
                If ((g_LaserData.byLaserStyle = 1) Or (g_LaserData.byLaserStyle = 3)) Then
                    UpdateModulatorDiagnostics()
                ElseIf ((g_LaserData.byLaserStyle = 128 Or g_LaserData.byLaserStyle = 129 Or g_LaserData.byLaserStyle = 130)) Then
                    If (g_LaserData.byLaserStyle = 128 Or g_LaserData.byLaserStyle = 129) Then
                        UpdateLaserModuleDiagnostics()
                    End If
                    g_LaserData.TimelockCompliance = FLSCTL2DLL.LaserStatus.TimelockCompliance.varValue
                End If
            End If
            ' Status data update delay - if a new status value has been sent to the laser then the status is allowed to be refreshed from the laser once the delay has counted down
            If (g_LaserData.ReadTrialPeriodState.intUpdateDelay <> 0) Then
                ' Each counter drops by one per tick and stays at zero once it gets there, because
                ' of the guard. A delay of 3 set when a value is sent reaches zero on the third
                ' tick after that.
                g_LaserData.ReadTrialPeriodState.intUpdateDelay = g_LaserData.ReadTrialPeriodState.intUpdateDelay - 1
            End If
            If (g_LaserData.PrimaryComsState.intUpdateDelay <> 0) Then
                g_LaserData.PrimaryComsState.intUpdateDelay = g_LaserData.PrimaryComsState.intUpdateDelay - 1
            End If
            If (g_LaserData.PrimaryLockState.intUpdateDelay <> 0) Then
                g_LaserData.PrimaryLockState.intUpdateDelay = g_LaserData.PrimaryLockState.intUpdateDelay - 1
            End If
            If (g_LaserData.PointingDiodeTimeoutState.intUpdateDelay <> 0) Then
                g_LaserData.PointingDiodeTimeoutState.intUpdateDelay = g_LaserData.PointingDiodeTimeoutState.intUpdateDelay - 1
            End If
            If (g_LaserData.PsuEnableState.intUpdateDelay <> 0) Then
                g_LaserData.PsuEnableState.intUpdateDelay = g_LaserData.PsuEnableState.intUpdateDelay - 1
            End If
            If (g_LaserData.intSolenoidSetPoint.intUpdateDelay <> 0) Then
                g_LaserData.intSolenoidSetPoint.intUpdateDelay = g_LaserData.intSolenoidSetPoint.intUpdateDelay - 1
            End If
            If (g_LaserData.booSolenoidState.intUpdateDelay <> 0) Then
                g_LaserData.booSolenoidState.intUpdateDelay = g_LaserData.booSolenoidState.intUpdateDelay - 1
            End If
            If (g_LaserData.shutterCount.intUpdateDelay <> 0) Then
                g_LaserData.shutterCount.intUpdateDelay = g_LaserData.shutterCount.intUpdateDelay - 1
            End If
            If (g_LaserData.intActivateShutters.intUpdateDelay <> 0) Then
                g_LaserData.intActivateShutters.intUpdateDelay = g_LaserData.intActivateShutters.intUpdateDelay - 1
            End If
            If (g_LaserData.intShuttersToRemote.intUpdateDelay <> 0) Then
                g_LaserData.intShuttersToRemote.intUpdateDelay = g_LaserData.intShuttersToRemote.intUpdateDelay - 1
            End If
            If (g_LaserData.intEnableShutters.intUpdateDelay <> 0) Then
                g_LaserData.intEnableShutters.intUpdateDelay = g_LaserData.intEnableShutters.intUpdateDelay - 1
            End If
            If (g_LaserData.booLaserOn.intUpdateDelay <> 0) Then
                g_LaserData.booLaserOn.intUpdateDelay = g_LaserData.booLaserOn.intUpdateDelay - 1
            End If
            If (g_LaserData.booLaserOff.intUpdateDelay <> 0) Then
                g_LaserData.booLaserOff.intUpdateDelay = g_LaserData.booLaserOff.intUpdateDelay - 1
            End If
            If (g_LaserData.booLaserInStandby.intUpdateDelay <> 0) Then
                g_LaserData.booLaserInStandby.intUpdateDelay = g_LaserData.booLaserInStandby.intUpdateDelay - 1
            End If
            If (g_LaserData.PointingDiodeOn.intUpdateDelay <> 0) Then
                g_LaserData.PointingDiodeOn.intUpdateDelay = g_LaserData.PointingDiodeOn.intUpdateDelay - 1
            End If
            If (g_LaserData.byPointingDiodeBrightness.intUpdateDelay <> 0) Then
                g_LaserData.byPointingDiodeBrightness.intUpdateDelay = g_LaserData.byPointingDiodeBrightness.intUpdateDelay - 1
            End If
            If (g_LaserData.intBurstModeSetting.intUpdateDelay <> 0) Then
                g_LaserData.intBurstModeSetting.intUpdateDelay = g_LaserData.intBurstModeSetting.intUpdateDelay - 1
            End If
            If (g_LaserData.intBurstModeRequiredDuration.intUpdateDelay <> 0) Then
                g_LaserData.intBurstModeRequiredDuration.intUpdateDelay = g_LaserData.intBurstModeRequiredDuration.intUpdateDelay - 1
            End If
            If (g_LaserData.booRemoteControlOn.intUpdateDelay <> 0) Then
                g_LaserData.booRemoteControlOn.intUpdateDelay = g_LaserData.booRemoteControlOn.intUpdateDelay - 1
            End If
            If (g_LaserData.intActiveParameterSetNumber.intUpdateDelay <> 0) Then
                g_LaserData.intActiveParameterSetNumber.intUpdateDelay = g_LaserData.intActiveParameterSetNumber.intUpdateDelay - 1
            End If
            If (g_LaserData.intActiveProcessCycleNumber.intUpdateDelay <> 0) Then
                g_LaserData.intActiveProcessCycleNumber.intUpdateDelay = g_LaserData.intActiveProcessCycleNumber.intUpdateDelay - 1
            End If
            If (g_LaserData.booProcessCycleActiveState.intUpdateDelay <> 0) Then
                g_LaserData.booProcessCycleActiveState.intUpdateDelay = g_LaserData.booProcessCycleActiveState.intUpdateDelay - 1
            End If
            If (g_LaserData.booProcessCycleWaitState.intUpdateDelay <> 0) Then
                g_LaserData.booProcessCycleWaitState.intUpdateDelay = g_LaserData.booProcessCycleWaitState.intUpdateDelay - 1
            End If
            If (g_LaserData.intProcessingMode.intUpdateDelay <> 0) Then
                g_LaserData.intProcessingMode.intUpdateDelay = g_LaserData.intProcessingMode.intUpdateDelay - 1
            End If
            ' Only the active parameter set's fields are aged. Delays held in other sets' entries
            ' stay where they are until that set is the active one at the start of a tick.
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsSaveName.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsSaveName.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsSaveName.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsShapeLibraryID.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsShapeLibraryID.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsShapeLibraryID.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsMeanPowerTarget.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsMeanPowerTarget.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsMeanPowerTarget.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsPeakPowerTarget.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsPeakPowerTarget.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsPeakPowerTarget.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsEnergyTarget.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsEnergyTarget.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsEnergyTarget.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsMeanCurrentDemand.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsMeanCurrentDemand.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsMeanCurrentDemand.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsPeakCurrentDemand.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsPeakCurrentDemand.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsPeakCurrentDemand.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsModulationWidth.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsModulationWidth.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsModulationWidth.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsModulationFrequency.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsModulationFrequency.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsModulationFrequency.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsRampUpTime.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsRampUpTime.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsRampUpTime.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsRampDownTime.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsRampDownTime.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsRampDownTime.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsPeakPropGain.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsPeakPropGain.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsPeakPropGain.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsPeakIntegGain.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsPeakIntegGain.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsPeakIntegGain.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsPeakDerivGain.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsPeakDerivGain.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsPeakDerivGain.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsMeanPropGain.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsMeanPropGain.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsMeanPropGain.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsMeanIntegGain.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsMeanIntegGain.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsMeanIntegGain.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsMeanDerivGain.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsMeanDerivGain.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsMeanDerivGain.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsHighPowerTrip.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsHighPowerTrip.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsHighPowerTrip.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsLowPowerTrip.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsLowPowerTrip.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsLowPowerTrip.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalVariMode.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalVariMode.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalVariMode.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalPowerControlEnabled.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalPowerControlEnabled.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalPowerControlEnabled.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalTriggerEnabled.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalTriggerEnabled.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalTriggerEnabled.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsVariMode.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsVariMode.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsVariMode.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalPowerControlMode.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalPowerControlMode.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalPowerControlMode.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalTriggerMode.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalTriggerMode.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalTriggerMode.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsFibrePierceEnabled.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsFibrePierceEnabled.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsFibrePierceEnabled.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalSimmerMode.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalSimmerMode.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsExternalSimmerMode.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsSimmerMode.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsSimmerMode.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsSimmerMode.intUpdateDelay - 1
            End If
            If (g_LaserData.clsParameterSetData(intActiveParameterSet).clsParameterSetChangeRampTime.intUpdateDelay <> 0) Then
                g_LaserData.clsParameterSetData(intActiveParameterSet).clsParameterSetChangeRampTime.intUpdateDelay = g_LaserData.clsParameterSetData(intActiveParameterSet).clsParameterSetChangeRampTime.intUpdateDelay - 1
            End If
            ' Machine interface input and output functions are aged for indices 1 to 7; index 0 is
            ' not touched.
            For intActiveParameterSet = 1 To 7
                If (g_LaserData.intMachineInterfaceInputFunctions(intActiveParameterSet).intUpdateDelay <> 0) Then
                    g_LaserData.intMachineInterfaceInputFunctions(intActiveParameterSet).intUpdateDelay = g_LaserData.intMachineInterfaceInputFunctions(intActiveParameterSet).intUpdateDelay - 1
                End If
            Next
            For intActiveParameterSet = 1 To 7
                If (g_LaserData.intMachineInterfaceOutputFunctions(intActiveParameterSet).intUpdateDelay <> 0) Then
                    g_LaserData.intMachineInterfaceOutputFunctions(intActiveParameterSet).intUpdateDelay = g_LaserData.intMachineInterfaceOutputFunctions(intActiveParameterSet).intUpdateDelay - 1
                End If
            Next
            ' All 60 library shapes, indices 0 to 59, are aged.
            For intActiveParameterSet = 0 To 59
                If (g_LaserData.clsLibraryShape(intActiveParameterSet).intUpdateDelay <> 0) Then
                    g_LaserData.clsLibraryShape(intActiveParameterSet).intUpdateDelay = g_LaserData.clsLibraryShape(intActiveParameterSet).intUpdateDelay - 1
                End If
            Next
            ' Process cycles 1 to 50 are aged; index 0 is not touched.
            For intActiveParameterSet = 1 To 50
                If (g_LaserData.clsProcessCycleData(intActiveParameterSet).intUpdateDelay <> 0) Then
                    g_LaserData.clsProcessCycleData(intActiveParameterSet).intUpdateDelay = g_LaserData.clsProcessCycleData(intActiveParameterSet).intUpdateDelay - 1
                End If
            Next
            ' Watchdog enable states and timeout periods for the serial and TCP/IP links age in
            ' the same way as the settings above.
            If (g_LaserData.booSerialWatchdogEnabledState.intUpdateDelay <> 0) Then
                g_LaserData.booSerialWatchdogEnabledState.intUpdateDelay = g_LaserData.booSerialWatchdogEnabledState.intUpdateDelay - 1
            End If
            If (g_LaserData.booTCPIPWatchdogEnabledState.intUpdateDelay <> 0) Then
                g_LaserData.booTCPIPWatchdogEnabledState.intUpdateDelay = g_LaserData.booTCPIPWatchdogEnabledState.intUpdateDelay - 1
            End If
            If (g_LaserData.bySerialWatchdogTimeoutPeriod.intUpdateDelay <> 0) Then
                g_LaserData.bySerialWatchdogTimeoutPeriod.intUpdateDelay = g_LaserData.bySerialWatchdogTimeoutPeriod.intUpdateDelay - 1
            End If
            If (g_LaserData.byTCPIPWatchdogTimeoutPeriod.intUpdateDelay <> 0) Then
                g_LaserData.byTCPIPWatchdogTimeoutPeriod.intUpdateDelay = g_LaserData.byTCPIPWatchdogTimeoutPeriod.intUpdateDelay - 1
            End If

            ' Network settings age likewise, and only the first host port address has a counter
            ' here.
            If (g_LaserData.intTCPIPAddressMode.intUpdateDelay <> 0) Then
                g_LaserData.intTCPIPAddressMode.intUpdateDelay = g_LaserData.intTCPIPAddressMode.intUpdateDelay - 1
            End If
            If (g_LaserData.strTCPIPFixedModeAddress.intUpdateDelay <> 0) Then
                g_LaserData.strTCPIPFixedModeAddress.intUpdateDelay = g_LaserData.strTCPIPFixedModeAddress.intUpdateDelay - 1
            End If
            If (g_LaserData.strTCPIPSubnetMask.intUpdateDelay <> 0) Then
                g_LaserData.strTCPIPSubnetMask.intUpdateDelay = g_LaserData.strTCPIPSubnetMask.intUpdateDelay - 1
            End If
            If (g_LaserData.strTCPIPDefaultGateway.intUpdateDelay <> 0) Then
                g_LaserData.strTCPIPDefaultGateway.intUpdateDelay = g_LaserData.strTCPIPDefaultGateway.intUpdateDelay - 1
            End If
            If (g_LaserData.intTCPIPHostPortAddress1.intUpdateDelay <> 0) Then
                g_LaserData.intTCPIPHostPortAddress1.intUpdateDelay = g_LaserData.intTCPIPHostPortAddress1.intUpdateDelay - 1
            End If
        End If
    End Sub


    ''' <summary>
    ''' Hands out the form's comms controller instance, FLSCTL2DLL, so other code can use the same
    ''' object that this file reads all laser status from.
    ''' </summary>
    Public ReadOnly Property GetCommsController() As FLSCTL2.CommsController
        Get
            GetCommsController = FLSCTL2DLL
        End Get
    End Property


End Class
