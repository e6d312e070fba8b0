Imports FLCONST2.LaserConstants
Imports FLSCTL2
Imports Xunit

Public Class FLCONST2Tests

    ' Runs one laser reply through the comms layer's decoder (a Friend module of FLSCTL2).
    Private Shared Function Decode(ParamArray reply() As Byte) As StatusRecords
        Dim status As New StatusRecords
        ' The decoder module is Friend, so it is reached by reflection; if it or its method were
        ' renamed, GetType or GetMethod would return Nothing and the test would fail with a
        ' NullReferenceException.
        Dim decoder = GetType(StatusRecords).Assembly.GetType("FLSCTL2.modDecodeReceiveData")
        Dim result = CType(decoder.GetMethod("DecodeReceivedData").Invoke(Nothing, New Object() {reply, status}), Byte())
        ' A non-zero first byte in the decoder's result fails the test before any record is
        ' checked.
        Assert.Equal(0, CInt(result(0)))
        Return status
    End Function

    Private Shared Sub AssertClear(ByVal expected As OnOffStates, ByVal record As DataRecord)
        ' Both sides are compared as Integer, so the enum constant is matched to the record's
        ' stored value by number, whatever type that value is boxed as.
        Assert.Equal(CInt(expected), CInt(record.varValue))
    End Sub

    <Fact>
    Public Sub PLD1InterlocksReportedClearEqualTheirClearConstants()
        ' 0x74 reply: no fault, warning or modulator bit; key switch on (byte 6 bit 2); cooler bit clear.
        Dim s = Decode(1, &H74, 0, 0, 0, 0, 4, 0)
        AssertClear(OnOffStates.PLD_INTERLOCK_ESTOP_OFF, s.PLD1_EmergencyStopState)
        AssertClear(OnOffStates.PLD_INTERLOCK_ESTOP_OFF, s.PLD1_EmergencyStopContactFault)
        AssertClear(OnOffStates.PLD_INTERLOCK_EXTINT_OFF, s.PLD1_ExternalInterlockContactWarning)
        AssertClear(OnOffStates.PLD_INTERLOCK_DOORS_OFF, s.PLD1_WorkchamberDoorsContactFault)
        AssertClear(OnOffStates.PLD_INTERLOCK_MOD1_OK, s.PLD1_Modulator1Fault)
        AssertClear(OnOffStates.PLD_INTERLOCK_MOD2_OTEMP_OK, s.PLD1_Modulator2OverTemperature)
        AssertClear(OnOffStates.PLD_INTERLOCK_FTI_OK, s.PLD1_FiberContinuity)
        AssertClear(OnOffStates.PLD_INTERLOCK_FTI_OK, s.PLD1_FiberOverTemperature)
        ' The key switch is the only input here with its bit set, and its expected constant is an
        ' ON value, not an OFF one.
        AssertClear(OnOffStates.PLD_INTERLOCK_KEY_ON, s.PLD1_KeySwitch)
        AssertClear(OnOffStates.PLD_INTERLOCK_COOL_OK, s.PLD1_CoolerInterlockState)
    End Sub

    <Fact>
    Public Sub InvertedStyle4InterlockBitsReportedClearEqualTheirClearConstants()
        ' 0x76 reply: the inverted bits are set where their signal is clear (byte 5 bits 3-5,
        ' byte 6 bit 6, byte 7 bits 3-4, byte 10 bit 0, byte 19 bit 1).
        Dim s = Decode(1, &H76, 0, 0, 0, &H38, &H40, &H18, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, 0, 2)
        AssertClear(OnOffStates.PLD_INTERLOCK_EPSU_DISABLE_OFF, s.PLD1_ExternalPSUDisable)
        AssertClear(OnOffStates.PLD_INTERLOCK_DISCHARGED_OFF, s.PLD1_BulkPSUDischarged)
        AssertClear(OnOffStates.PLD_INTERLOCK_PSU_READY_OFF, s.PLD1_BulkPSUsAllOn)
        AssertClear(OnOffStates.PLD_INTERLOCK_PSU_DUMP_OTEMP_OK, s.PLD1_BulkPSUDumpOverTemperature)
        AssertClear(OnOffStates.PLD_INTERLOCK_ESTOP_RESET_STATE_OFF, s.PLD1_EstopResetState)
        AssertClear(OnOffStates.PLD_INTERLOCK_ESTOP_RESET_STATUS_OFF, s.PLD1_EstopResetStatus)
        AssertClear(OnOffStates.PLD_INTERLOCK_CONTACTOR_DRIVE1_OFF, s.PLD1_ContactorDrive1)
        ' The expected constants do not all mean off: for contact monitor 1 and the bulk PSU
        ' enable, the clear state is an ON constant, so each record is tied to its own constant.
        AssertClear(OnOffStates.PLD_INTERLOCK_CONTACT_MONITOR1_ON, s.PLD1_ContactMonitor1)
        AssertClear(OnOffStates.PLD_INTERLOCK_PSU_ENABLE_ON, s.PLD2_BulkPSUEnable)
        AssertClear(OnOffStates.PLD_INTERLOCK_CONTACTOR_DRIVE2_OFF, s.PLD2_ContactorDrive2)
    End Sub
End Class
