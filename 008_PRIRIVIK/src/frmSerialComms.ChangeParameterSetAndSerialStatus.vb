' Sends parameter-set and interface changes to the laser through FLSCTL2DLL and keeps the shared
' g_LaserData model in step with what the laser reports. ChangeEntireParameterSet packs the
' demanded feature flags of one set into two bitmasks and sends the whole set in one
' SetParameterSet message. UpdateSerialConnectionStatus copies link statistics, then handles each
' watchdog and Ethernet setting the same way. When varActual differs from varDemand, it sends a
' message, takes the demand as actual and sets intUpdateDelay to 10. While intUpdateDelay is zero,
' it reads varActual back from laser status and copies it into varDemand. Neither method
' decrements intUpdateDelay, so readback for a field resumes only once that counter is back at
' zero.
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports System.Net.Sockets

Imports FLCONST2
Imports FLSCTL2

Partial Friend Class frmSerialComms
    Inherits Form


    ''' <summary>
    ''' Determine wether two objects are not equal in value
    ''' </summary>
    Private Function notEqual(ByRef paramOne As Object, ByRef paramTwo As Object) As Boolean
        ' Returns True only when the two values differ as Doubles, so "5" and 5.0 count as equal
        ' and give False.
        Dim boolReturnValue As Boolean = False
        ' CDbl turns Nothing into 0 and throws InvalidCastException for a value that cannot be
        ' read as a number; that exception reaches the caller.
        If CDbl(paramOne) <> CDbl(paramTwo) Then
            boolReturnValue = True
        End If
        Return boolReturnValue
    End Function

    ''' <summary>
    ''' Sets all laser parameters in a parameter set specified by bytSetNumber to the values stored
    ''' in g_LaserData.  A message is sent to the laser to actually change all parameter values.
    ''' </summary>
    ''' <param name="bytSetNumber">Number of a parameter set to change</param>
    Private Sub ChangeEntireParameterSet(ByRef bytSetNumber As Byte)
        ' The first mask holds eight feature flags, one bit each, and the second holds the
        ' simmer-mode flag. Only varDemand is read, so the mask reflects the requested state, not
        ' the state the laser reports.
        Dim bytFeatureControlMask As Byte
        Dim bytMultipleParameterSetControlMask As Byte

        ' Build mask parameters to add to function call
        bytFeatureControlMask = 0
        ' Both masks start at zero, so any feature whose demand is not featureEnabled leaves its
        ' bit clear.
        bytMultipleParameterSetControlMask = 0

        ' bytSetNumber indexes clsParameterSetData here, outside the Try, so a bad index throws to
        ' the caller instead of being swallowed below. Example: external power control and vari
        ' mode enabled, all others off, gives &H1 Or &H8 = &H9.
        If (g_LaserData.clsParameterSetData(bytSetNumber).clsExternalPowerControlEnabled.varDemand = LaserConstants.FeatureStatus.featureEnabled) Then
            bytFeatureControlMask = bytFeatureControlMask Or &H1
        Else
        End If

        ' Bit &H2. Each flag below uses the next power of two, so the eight checks fill bits 0 to
        ' 7 without overlap.
        If (g_LaserData.clsParameterSetData(bytSetNumber).clsExternalTriggerEnabled.varDemand = LaserConstants.FeatureStatus.featureEnabled) Then
            bytFeatureControlMask = bytFeatureControlMask Or &H2
        Else
        End If

        If (g_LaserData.clsParameterSetData(bytSetNumber).clsExternalVariMode.varDemand = LaserConstants.FeatureStatus.featureEnabled) Then
            bytFeatureControlMask = bytFeatureControlMask Or &H4
        Else
        End If

        If (g_LaserData.clsParameterSetData(bytSetNumber).clsVariMode.varDemand = LaserConstants.FeatureStatus.featureEnabled) Then
            bytFeatureControlMask = bytFeatureControlMask Or &H8
        Else
        End If

        If (g_LaserData.clsParameterSetData(bytSetNumber).clsExternalPowerControlMode.varDemand = LaserConstants.FeatureStatus.featureEnabled) Then
            bytFeatureControlMask = bytFeatureControlMask Or &H10
        Else
        End If

        If (g_LaserData.clsParameterSetData(bytSetNumber).clsExternalTriggerMode.varDemand = LaserConstants.FeatureStatus.featureEnabled) Then
            bytFeatureControlMask = bytFeatureControlMask Or &H20
        Else
        End If

        If (g_LaserData.clsParameterSetData(bytSetNumber).clsFibrePierceEnabled.varDemand = LaserConstants.FeatureStatus.featureEnabled) Then
            bytFeatureControlMask = bytFeatureControlMask Or &H40
        Else
        End If

        If (g_LaserData.clsParameterSetData(bytSetNumber).clsExternalSimmerMode.varDemand = LaserConstants.FeatureStatus.featureEnabled) Then
            bytFeatureControlMask = bytFeatureControlMask Or &H80
        Else
        End If

        ' All eight bits of the first mask are taken, so simmer mode goes into bit 0 of the second
        ' mask.
        If (g_LaserData.clsParameterSetData(bytSetNumber).clsSimmerMode.varDemand = LaserConstants.FeatureStatus.featureEnabled) Then
            bytMultipleParameterSetControlMask = bytMultipleParameterSetControlMask Or &H1
        Else
        End If

        ' Attempt to execute function call server side
        Try

            ' Every value comes from varDemand of the same set. A failure inside the call is
            ' caught and ignored, so the caller gets no sign that the laser was not updated, and
            ' g_LaserData is left as it was.
            With FLSCTL2DLL.LaserMsgs
                .SetParameterSet(bytSetNumber, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsSaveName.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsShapeLibraryID.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsMeanPowerTarget.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsPeakPowerTarget.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsEnergyTarget.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsMeanCurrentDemand.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsPeakCurrentDemand.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsModulationWidth.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsModulationFrequency.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsRampUpTime.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsRampDownTime.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsPeakPropGain.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsPeakIntegGain.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsPeakDerivGain.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsMeanPropGain.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsMeanIntegGain.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsMeanDerivGain.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsHighPowerTrip.varDemand, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsLowPowerTrip.varDemand, _
                bytFeatureControlMask, _
                bytMultipleParameterSetControlMask, _
                g_LaserData.clsParameterSetData(bytSetNumber).clsParameterSetChangeRampTime.varDemand)
            End With

        Catch ex As Exception
            ' If an error has occured, do nothing
        End Try
    End Sub

    '**************************************************************************
    '
    ' PURPOSE
    ' Update serial connection status fields
    '
    '**************************************************************************
    Private Sub UpdateSerialConnectionStatus()

        ' Update serial information
        g_LaserData.byLaserCommPort = FLSCTL2DLL.LaserStatus.CommPort.varValue
        ' These counters and the task list are overwritten on every call, with no change check and
        ' no update delay.
        g_LaserData.dSerialMessageCount = FLSCTL2DLL.dMessageCount
        g_LaserData.dSerialMessageTimeouts = FLSCTL2DLL.dMessageTimeouts
        g_LaserData.dSerialMessageCRCErrors = FLSCTL2DLL.dMessageCRCErrors
        g_LaserData.dSerialMessageFailures = FLSCTL2DLL.dMessageFailures
        g_LaserData.dSerialMessageRate = FLSCTL2DLL.dMessageRate
        g_LaserData.strSchedulerTaskList = FLSCTL2DLL.strSchedulerTaskList

        '**********************************************************************
        '   Update interface configuration
        '**********************************************************************
        With g_LaserData.booSerialWatchdogEnabledState
            ' The send block runs before the readback block. If a new demand is found, the delay
            ' is set to 10 in the same call, so the readback below cannot overwrite that demand
            ' before it is sent.
            If .varActual <> .varDemand Then

                ' Update interface configuration
                If .varDemand = True Then
                    ' Channel1 carries the serial watchdog. The enabled branch passes 1 and the
                    ' disabled branch passes 0 as the third argument, with the demanded timeout as
                    ' the fourth.
                    FLSCTL2DLL.LaserMsgs.SetInterfaceConfiguration(LaserConstants.SerialInterfaceChannel.Channel1, 1, 1, g_LaserData.bySerialWatchdogTimeoutPeriod.varDemand)
                Else
                    FLSCTL2DLL.LaserMsgs.SetInterfaceConfiguration(LaserConstants.SerialInterfaceChannel.Channel1, 1, 0, g_LaserData.bySerialWatchdogTimeoutPeriod.varDemand)
                End If

                ' Actual is set from demand at once, without confirmation. The laser's own report
                ' is only read once the delay has run down to zero.
                .varActual = g_LaserData.booSerialWatchdogEnabledState.varDemand
                ' Trace: demand True, actual False, delay 0. The enable message is sent, actual
                ' becomes True, the delay becomes 10, and the readback block is skipped on this
                ' call.
                .intUpdateDelay = 10
            End If
        End With

        ' Turn off update delay
        If g_LaserData.booSerialWatchdogEnabledState.intUpdateDelay = 0 Then
            ' Only featureEnabled maps to True; any other reported status becomes False.
            If FLSCTL2DLL.LaserStatus.SerialWatchdogEnabledState.varValue = LaserConstants.FeatureStatus.featureEnabled Then
                g_LaserData.booSerialWatchdogEnabledState.varActual = True
            Else
                g_LaserData.booSerialWatchdogEnabledState.varActual = False
            End If

            ' Demand is reset to the reported state. Any request that differs has already been
            ' sent above on this same call, so only an unsent change made after this call would be
            ' lost.
            g_LaserData.booSerialWatchdogEnabledState.varDemand = g_LaserData.booSerialWatchdogEnabledState.varActual
        End If

        ' Same pattern as the serial watchdog, but on Channel3 with the TCP/IP timeout period.
        With g_LaserData.booTCPIPWatchdogEnabledState
            If .varActual <> .varDemand Then

                ' Update interface configuration
                If .varDemand = True Then
                    ' Enabled sends 1 as the third argument; the disabled branch below sends 0.
                    FLSCTL2DLL.LaserMsgs.SetInterfaceConfiguration(LaserConstants.SerialInterfaceChannel.Channel3, 1, 1, g_LaserData.byTCPIPWatchdogTimeoutPeriod.varDemand)
                Else
                    FLSCTL2DLL.LaserMsgs.SetInterfaceConfiguration(LaserConstants.SerialInterfaceChannel.Channel3, 1, 0, g_LaserData.byTCPIPWatchdogTimeoutPeriod.varDemand)
                End If

                ' Taken as actual without confirmation; checked against LaserStatus once the delay
                ' reaches zero.
                .varActual = g_LaserData.booTCPIPWatchdogEnabledState.varDemand
                .intUpdateDelay = 10
            End If
        End With

        ' Turn off update delay
        If g_LaserData.booTCPIPWatchdogEnabledState.intUpdateDelay = 0 Then
            If FLSCTL2DLL.LaserStatus.TCPIPWatchdogEnabledState.varValue = LaserConstants.FeatureStatus.featureEnabled Then
                g_LaserData.booTCPIPWatchdogEnabledState.varActual = True
            Else
                g_LaserData.booTCPIPWatchdogEnabledState.varActual = False
            End If
            g_LaserData.booTCPIPWatchdogEnabledState.varDemand = g_LaserData.booTCPIPWatchdogEnabledState.varActual
        End If

        ' A timeout change is sent with the enable state's varDemand, not its varActual, so a
        ' pending enable or disable and a new period reach the laser consistently.
        With g_LaserData.bySerialWatchdogTimeoutPeriod
            If .varActual <> .varDemand Then

                ' Update Serial watchdog timer duration
                If g_LaserData.booSerialWatchdogEnabledState.varDemand = True Then
                    ' With the watchdog demanded on, the third argument here is 255 rather than
                    ' the 1 used by the enable block; when it is demanded off, 0 is sent.
                    FLSCTL2DLL.LaserMsgs.SetInterfaceConfiguration(LaserConstants.SerialInterfaceChannel.Channel1, 1, 255, g_LaserData.bySerialWatchdogTimeoutPeriod.varDemand)
                Else
                    FLSCTL2DLL.LaserMsgs.SetInterfaceConfiguration(LaserConstants.SerialInterfaceChannel.Channel1, 1, 0, g_LaserData.bySerialWatchdogTimeoutPeriod.varDemand)
                End If

                ' Starts this field's own delay, independent of the enable state's counter.
                .varActual = g_LaserData.bySerialWatchdogTimeoutPeriod.varDemand
                .intUpdateDelay = 10
            End If
        End With

        ' Turn off update delay
        If g_LaserData.bySerialWatchdogTimeoutPeriod.intUpdateDelay = 0 Then
            ' The period is read back directly from status, with no mapping as in the
            ' enabled-state fields.
            g_LaserData.bySerialWatchdogTimeoutPeriod.varActual = FLSCTL2DLL.LaserStatus.SerialWatchdogTimeoutPeriod.varValue
            g_LaserData.bySerialWatchdogTimeoutPeriod.varDemand = g_LaserData.bySerialWatchdogTimeoutPeriod.varActual
        End If

        ' Same handling for the TCP/IP watchdog period on Channel3, using the TCP/IP enable
        ' state's demand.
        With g_LaserData.byTCPIPWatchdogTimeoutPeriod
            If .varActual <> .varDemand Then

                ' Update TCPIP watchdog timer duration
                If g_LaserData.booTCPIPWatchdogEnabledState.varDemand = True Then
                    ' The third argument is 255 when the TCP/IP watchdog is demanded on and 0 when
                    ' it is off.
                    FLSCTL2DLL.LaserMsgs.SetInterfaceConfiguration(LaserConstants.SerialInterfaceChannel.Channel3, 1, 255, g_LaserData.byTCPIPWatchdogTimeoutPeriod.varDemand)
                Else
                    FLSCTL2DLL.LaserMsgs.SetInterfaceConfiguration(LaserConstants.SerialInterfaceChannel.Channel3, 1, 0, g_LaserData.byTCPIPWatchdogTimeoutPeriod.varDemand)
                End If

                .varActual = g_LaserData.byTCPIPWatchdogTimeoutPeriod.varDemand
                .intUpdateDelay = 10
            End If
        End With

        ' Turn off update delay
        If g_LaserData.byTCPIPWatchdogTimeoutPeriod.intUpdateDelay = 0 Then
            ' Readback overwrites demand, so the period shown tracks the laser whenever no change
            ' is in flight.
            g_LaserData.byTCPIPWatchdogTimeoutPeriod.varActual = FLSCTL2DLL.LaserStatus.TCPIPWatchdogTimeoutPeriod.varValue
            g_LaserData.byTCPIPWatchdogTimeoutPeriod.varDemand = g_LaserData.byTCPIPWatchdogTimeoutPeriod.varActual
        End If

        '**********************************************************************
        '   Update Ethernet configuration
        '**********************************************************************
        With g_LaserData.intTCPIPAddressMode
            ' Each of the five Ethernet fields has its own change check, but every check sends all
            ' five demand values together. If both the address mode and the fixed address change
            ' before one call, two identical SetEthernetConfiguration messages are sent.
            If .varActual <> .varDemand Then

                ' Update Ethernet configuration
                FLSCTL2DLL.LaserMsgs.SetEthernetConfiguration(g_LaserData.intTCPIPAddressMode.varDemand, _
                                                     g_LaserData.strTCPIPFixedModeAddress.varDemand, _
                                                     g_LaserData.strTCPIPSubnetMask.varDemand, _
                                                     g_LaserData.strTCPIPDefaultGateway.varDemand, _
                                                     g_LaserData.intTCPIPHostPortAddress1.varDemand)

                .varActual = g_LaserData.intTCPIPAddressMode.varDemand
                ' Only this field's delay is set, so other Ethernet fields whose actual already
                ' matches keep reading back from status on this call.
                .intUpdateDelay = 10
            End If
        End With

        ' Turn off update delay
        If g_LaserData.intTCPIPAddressMode.intUpdateDelay = 0 Then
            ' The reported mode replaces both actual and demand while no update delay is pending
            ' for this field.
            g_LaserData.intTCPIPAddressMode.varActual = FLSCTL2DLL.LaserStatus.TCPIPAddressMode.varValue
            g_LaserData.intTCPIPAddressMode.varDemand = g_LaserData.intTCPIPAddressMode.varActual
        End If

        With g_LaserData.strTCPIPFixedModeAddress
            ' A change to the fixed address alone still resends the mode, mask, gateway and port
            ' demands.
            If .varActual <> .varDemand Then

                ' Update Ethernet configuration
                FLSCTL2DLL.LaserMsgs.SetEthernetConfiguration(g_LaserData.intTCPIPAddressMode.varDemand, _
                                                     g_LaserData.strTCPIPFixedModeAddress.varDemand, _
                                                     g_LaserData.strTCPIPSubnetMask.varDemand, _
                                                     g_LaserData.strTCPIPDefaultGateway.varDemand, _
                                                     g_LaserData.intTCPIPHostPortAddress1.varDemand)

                ' Marks the address as sent so the next call does not send it again unless the
                ' demand changes.
                .varActual = g_LaserData.strTCPIPFixedModeAddress.varDemand
                .intUpdateDelay = 10
            End If
        End With

        ' Turn off update delay
        If g_LaserData.strTCPIPFixedModeAddress.intUpdateDelay = 0 Then
            ' Addresses are compared as strings, so a reported value that is formatted differently
            ' from the demand counts as a change.
            g_LaserData.strTCPIPFixedModeAddress.varActual = FLSCTL2DLL.LaserStatus.TCPIPFixedModeAddress.varValue
            g_LaserData.strTCPIPFixedModeAddress.varDemand = g_LaserData.strTCPIPFixedModeAddress.varActual
        End If

        With g_LaserData.strTCPIPSubnetMask
            ' Subnet mask change detection, using the same full-configuration message.
            If .varActual <> .varDemand Then

                ' Update Ethernet configuration
                FLSCTL2DLL.LaserMsgs.SetEthernetConfiguration(g_LaserData.intTCPIPAddressMode.varDemand, _
                                                     g_LaserData.strTCPIPFixedModeAddress.varDemand, _
                                                     g_LaserData.strTCPIPSubnetMask.varDemand, _
                                                     g_LaserData.strTCPIPDefaultGateway.varDemand, _
                                                     g_LaserData.intTCPIPHostPortAddress1.varDemand)

                .varActual = g_LaserData.strTCPIPSubnetMask.varDemand
                .intUpdateDelay = 10
            End If
        End With

        ' Turn off update delay
        If g_LaserData.strTCPIPSubnetMask.intUpdateDelay = 0 Then
            ' The reported mask replaces both values once this field's delay is zero.
            g_LaserData.strTCPIPSubnetMask.varActual = FLSCTL2DLL.LaserStatus.TCPIPSubnetMask.varValue
            g_LaserData.strTCPIPSubnetMask.varDemand = g_LaserData.strTCPIPSubnetMask.varActual
        End If

        With g_LaserData.strTCPIPDefaultGateway
            ' Gateway change detection; the message again carries all five current demand values.
            If .varActual <> .varDemand Then

                ' Update Ethernet configuration
                FLSCTL2DLL.LaserMsgs.SetEthernetConfiguration(g_LaserData.intTCPIPAddressMode.varDemand, _
                                                     g_LaserData.strTCPIPFixedModeAddress.varDemand, _
                                                     g_LaserData.strTCPIPSubnetMask.varDemand, _
                                                     g_LaserData.strTCPIPDefaultGateway.varDemand, _
                                                     g_LaserData.intTCPIPHostPortAddress1.varDemand)

                .varActual = g_LaserData.strTCPIPDefaultGateway.varDemand
                .intUpdateDelay = 10
            End If
        End With

        ' Turn off update delay
        If g_LaserData.strTCPIPDefaultGateway.intUpdateDelay = 0 Then
            ' The reported gateway replaces both values once this field's delay is zero.
            g_LaserData.strTCPIPDefaultGateway.varActual = FLSCTL2DLL.LaserStatus.TCPIPDefaultGateway.varValue
            g_LaserData.strTCPIPDefaultGateway.varDemand = g_LaserData.strTCPIPDefaultGateway.varActual
        End If

        With g_LaserData.intTCPIPHostPortAddress1
            ' Port change detection; the last of the five fields that trigger the same Ethernet
            ' message.
            If .varActual <> .varDemand Then

                ' Update Ethernet configuration
                FLSCTL2DLL.LaserMsgs.SetEthernetConfiguration(g_LaserData.intTCPIPAddressMode.varDemand, _
                                                     g_LaserData.strTCPIPFixedModeAddress.varDemand, _
                                                     g_LaserData.strTCPIPSubnetMask.varDemand, _
                                                     g_LaserData.strTCPIPDefaultGateway.varDemand, _
                                                     g_LaserData.intTCPIPHostPortAddress1.varDemand)

                ' Marks the port as sent and starts its own ten-count delay.
                .varActual = g_LaserData.intTCPIPHostPortAddress1.varDemand
                .intUpdateDelay = 10
            End If
        End With

        ' Turn off update delay
        If g_LaserData.intTCPIPHostPortAddress1.intUpdateDelay = 0 Then
            ' The reported port replaces both actual and demand, so an unsent port demand is
            ' discarded only while this delay is zero.
            g_LaserData.intTCPIPHostPortAddress1.varActual = FLSCTL2DLL.LaserStatus.TCPIPHostPortAddress1.varValue
            g_LaserData.intTCPIPHostPortAddress1.varDemand = g_LaserData.intTCPIPHostPortAddress1.varActual
        End If
    End Sub

End Class
