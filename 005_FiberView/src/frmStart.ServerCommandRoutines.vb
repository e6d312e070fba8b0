' Wraps the laser server connection for the start form: it opens and closes the link over
' Ethernet, serial or simulation, starts and stops the scheduler that moves messages, and copies
' one parameter set between the server and the local clsParameterSetData table. Reading puts each
' report field into objActual, and writing gathers the objDemand values into an array and sends
' them, so local demand and actual values stay separate. Server calls are wrapped so that an
' exception goes to HandleLostServerConnection instead of the caller; only SetSchedulerInterval
' and GetSchedulerInterval leave exceptions to their callers. DecodeMessageFail turns the server's
' two-field failure reply into readable text. Breaking the connection stops the scheduler before
' it closes any connection.
Imports System
Imports System.Threading

Imports PRIRIVIK.FLSERConstants
Imports PRIRIVIK.FLSERTypesEnumerations
Imports FLCONST2.LaserConstants
Imports FLCONST2.LaserConstants.ParameterSetReportArrayIndexes
Imports FLCONST2.LaserTypesEnumerations
Imports FiberView.My.Resources.FiberViewResource

' -- Helper methods for performing communications via PRIRIVIK 
' -- PRIRIVIK is compiled with VS2008 and so API caution may be necessary for names of variables
Partial Public Class frmStart
    Inherits System.Windows.Forms.Form

#Region "Server Command Routines"

    ''%DecodeMessageFail
    ''  For Decoding the error number and test result sent back from the laserserver.
    ''
    ''%INPUTS/OUTPUTS:
    '' Input : strFailData - Passed back from laserserver as string with 2 numbers.
    '' Returns : String with error message.
    ''
    ''%ASSUMPTIONS/LIMITATIONS/KNOWN PROBLEMS:
    ''
    ''----------------------------------------------------------------------------
    ''%REVISION HISTORY:
    ''Date       By          Reason
    Private Function DecodeMessageFail(ByVal strFailData As String) As String

        ' Holds the comma-separated fields of the failure reply: field 0 is shown as it is, and
        ' field 1 is the hex error code that selects the message.
        Dim strDataCheck() As String
        Dim strDecodedMessage As String
        Dim bytErrorNum As Byte

        ' The input must have at least two comma-separated fields, because strDataCheck(1) is read
        ' below with no length check; any fields after the second are ignored.
        strDataCheck = Strings.Split(strFailData, ",")
        ' The first field is not parsed, only prefixed with "0x", so its text appears in the
        ' result exactly as the server sent it.
        strDecodedMessage = "0x" + strDataCheck(0) + ", "
        ' The "&H" prefix makes Val read the second field as hexadecimal. For example, a reply of
        ' "1A,30" gives 0x30 = 48, which selects the incorrect-mode case, and the result begins
        ' "0x1A, ".
        bytErrorNum = Val("&H" + strDataCheck(1))
        ' Cases match on the decimal value of the hex code, so their order here has no effect; for
        ' example, hex 50, 51 and 52 are the cases 80, 81 and 82.
        Select Case bytErrorNum
            Case 5
                strDecodedMessage = strDecodedMessage & rs_frmStart_Cycle_Not_Recognised
            Case 254
                strDecodedMessage = strDecodedMessage & rs_frmStart_Data_Error
            Case 2
                strDecodedMessage = strDecodedMessage & rs_frmStart_Device_Not_Recognised
            Case 35
                strDecodedMessage = strDecodedMessage & rs_frmStart_Incorrect_Command_Length
            Case 32
                strDecodedMessage = strDecodedMessage & rs_frmStart_Index_Out_Of_Range
            Case 7
                strDecodedMessage = strDecodedMessage & rs_frmStart_Interface_Not_Recognised
            Case 48
                strDecodedMessage = strDecodedMessage & rs_frmStart_Laser_In_Incorrect_Mode
                ' This is the only code that has a side effect beyond building the string: it
                ' shows a modal box listing the modes and users involved, and the method does not
                ' return until the user dismisses it, so any caller on the UI thread waits.
                MessageBox.Show(rs_frmStart_Laser_In_Incorrect_Mode & ": " & Environment.NewLine & Environment.NewLine & rs_frmMain_msmMode_ParameterMode_ParameterSets_T & " / " & rs_frmMain_msmMode_ParameterMode_ProcessCycles_T & Environment.NewLine & rs_Primary_User & " / " & rs_Secondary_User & Environment.NewLine & rs_SafeModeRecoveryStatus & " " & rs_OK)
            Case 49
                strDecodedMessage = strDecodedMessage & rs_frmStart_Laser_In_Incorrect_State
            Case 64
                strDecodedMessage = strDecodedMessage & rs_frmStart_Modulator_Not_Configured
            Case 6
                strDecodedMessage = strDecodedMessage & rs_frmStart_Parameter_Not_Recognised
            Case 33
                strDecodedMessage = strDecodedMessage & rs_frmStart_Parameter_Out_Of_Range
            Case 34
                strDecodedMessage = strDecodedMessage & rs_frmStart_Segment_Out_Of_Range
            Case 4
                strDecodedMessage = strDecodedMessage & rs_frmStart_Set_Not_Recognised
            Case 3
                strDecodedMessage = strDecodedMessage & rs_frmStart_Shape_Not_Recognised
            Case 8
                strDecodedMessage = strDecodedMessage & rs_frmStart_Signal_Not_Recognised
            Case 255
                strDecodedMessage = strDecodedMessage & rs_frmStart_Unknown_Command
            Case 1
                strDecodedMessage = strDecodedMessage & rs_frmStart_Zone_Not_Recognised
            Case 80
                strDecodedMessage = strDecodedMessage & rs_frmStart_Shape_In_Use
            Case 81
                strDecodedMessage = strDecodedMessage & rs_frmStart_No_Segment_Data_Associated_With_Shape
            Case 82
                strDecodedMessage = strDecodedMessage & rs_frmStart_Shape_Not_Compatible_With_Parameter_Set
            Case 65
                strDecodedMessage = strDecodedMessage & rs_frmStart_Shutter_Not_Configured
            Case 66
                strDecodedMessage = strDecodedMessage & rs_frmStart_Safety_Card_Not_Configured
            Case 96
                strDecodedMessage = strDecodedMessage & rs_frmStart_Process_Cycle_In_Use
            Case 97
                strDecodedMessage = strDecodedMessage & rs_frmStart_Process_Cycle_Empty
            Case Else
                ' For an unlisted code, the raw hex text of the second field is appended, not its
                ' decimal value, so "1A,7F" ends with "7F".
                strDecodedMessage = strDecodedMessage & rs_frmStart_Unknown_Error___ & strDataCheck(1)
        End Select

        If debug Then
            If strDecodedMessage.Contains("0x50") Then
            Else
            End If
        End If

        ' The result always starts with the first field and ", ", followed by one resource
        ' message.
        Return strDecodedMessage

    End Function

    ''%BreakServerCommunicationsConnection
    ''  For cleanly shutting down server communications connection
    ''
    ''%INPUTS/OUTPUTS:
    '' Input :
    '' Returns : 
    ''
    ''%ASSUMPTIONS/LIMITATIONS/KNOWN PROBLEMS:
    ''
    ''----------------------------------------------------------------------------
    ''%REVISION HISTORY:
    ''Date       By          Reason
    ''
    Public Sub BreakServerCommunicationsConnection()

        ' The scheduler is stopped first so that no more messages are put on the line while the
        ' connections below are closed. StopScheduler catches its own failures, so this call does
        ' not break out of this method.
        StopScheduler()
        Try
            ' All three connection kinds are closed whatever typeOfLaserCommunication is, so this
            ' method does not need to know which connection was opened.
            LaserServerConnection.SerialConnection.CloseSerialConnection()
            LaserServerConnection.SerialConnection.CloseEthernetConnection()
            LaserServerConnection.SerialConnection.CloseSimulationConnection()
            ' The flag is cleared only after all three close calls succeed. If any close throws,
            ' the remaining closes are skipped and the flag keeps its old value.
            ReadLaserEthernetSettings = False
        Catch e As Exception
            ' A failure while closing is treated like a lost connection, so the same recovery path
            ' runs whether the link dropped or could not be closed.
            HandleLostServerConnection()
        End Try

    End Sub

    ''%MakeServerCommunicationsConnection
    '' For establishing a server communications connection
    ''
    ''%INPUTS/OUTPUTS:
    '' Input : (none)
    '' Returns : nothing
    ''
    ''%ASSUMPTIONS/LIMITATIONS/KNOWN PROBLEMS:
    ''
    ''----------------------------------------------------------------------------
    ''%REVISION HISTORY:
    ''Date       By          Reason
    ''
    Public Sub MakeServerCommunicationsConnection()

        Try

            ' The connection type chosen elsewhere selects the branch; a value matching none of
            ' the three branches opens nothing, but the timeout timer below is still enabled.
            If typeOfLaserCommunication = TypeOfLaserConnection.FLSER_CONN Then
                ' Connect via Ethernet

                LaserServerConnection.SerialConnection.StartEthernetConnection(strIPAddress, 9003, False)

                ' The same connecting text goes to all three status boxes, so whichever tab is
                ' visible shows the current attempt.
                txBxConStatus.Text = rs_Connecting_to_Ethernet_connection + ControlChars.NewLine + rs_IP_Address + ":" + strIPAddress
                txbxSerialConStatus.Text = rs_Connecting_to_Ethernet_connection + ControlChars.NewLine + rs_IP_Address + ":" + strIPAddress
                txbxEtherConStatus.Text = rs_Connecting_to_Ethernet_connection + ControlChars.NewLine + rs_IP_Address + ":" + strIPAddress


            ElseIf typeOfLaserCommunication = TypeOfLaserConnection.SERIAL_CONN Then

                ' The download flag is set before the serial connection starts, so the connection
                ' already has it when it opens. It is never cleared here, so a later non-download
                ' connection keeps it unless other code resets it.
                If IsDownloadFunction() Then
                    LaserServerConnection.SerialConnection.DownloadingToLaserEmbedded = True
                End If

                ' The serial start also receives the IP address and the same port number as the
                ' Ethernet branch, together with the COM port and baud rate.
                LaserServerConnection.SerialConnection.StartSerialConnection( _
                    bytLaserCommPort, lonBaudRate, strIPAddress, 9003, False)

                ' Strings.Format with no format string turns the port, baud rate and network ID
                ' numbers into plain text; the three status boxes get identical text.
                txBxConStatus.Text = rs_frmStart_Connecting_to_serial_port_ & Strings.Format(bytLaserCommPort) + _
                    ControlChars.NewLine + rs_frmStart__at_ & Strings.Format(lonBaudRate) + rs_frmStart__baud_for_Laser_ & _
                    Strings.Format(bytLaserNetworkIDNumber)
                txbxSerialConStatus.Text = rs_frmStart_Connecting_to_serial_port_ & Strings.Format(bytLaserCommPort) + _
                    ControlChars.NewLine + rs_frmStart__at_ & Strings.Format(lonBaudRate) + rs_frmStart__baud_for_Laser_ & _
                    Strings.Format(bytLaserNetworkIDNumber)
                txbxEtherConStatus.Text = rs_frmStart_Connecting_to_serial_port_ & Strings.Format(bytLaserCommPort) + _
                    ControlChars.NewLine + rs_frmStart__at_ & Strings.Format(lonBaudRate) + rs_frmStart__baud_for_Laser_ & _
                    Strings.Format(bytLaserNetworkIDNumber)

            ElseIf typeOfLaserCommunication = TypeOfLaserConnection.SIMULATION Then

                ' Start in simulation mode
                LaserServerConnection.SerialConnection.StartSimulator(strLaserName, LaserServerConnection)

            End If
            ' The timer is enabled only after a start call returns without an exception; if a
            ' start call throws, control goes to the handler and the timer stays as it was. The
            ' simulation branch leaves the status boxes unchanged but still enables the timer.
            tmrEstablishCommsTimeout.Enabled = True

        Catch e As Exception
            ' Failing to start a connection is handled like losing one, so the caller gets no
            ' exception to act on.
            HandleLostServerConnection()
        End Try

    End Sub

    ''%StartScheduler
    ''  Starts the Server's scheduler, which is needed to put outgoing messages on the serial line, etc.
    ''  (to get information from the laserserver)
    ''
    ''%INPUTS/OUTPUTS:
    '' Input :
    '' Returns : 
    ''
    ''%ASSUMPTIONS/LIMITATIONS/KNOWN PROBLEMS:
    ''
    ''----------------------------------------------------------------------------
    ''%REVISION HISTORY:
    ''Date       By          Reason
    ''
    Public Sub StartScheduler()

        ' Exceptions are caught here, so callers, including BreakServerCommunicationsConnection,
        ' can call this without their own handler.
        Try
            LaserServerConnection.SerialConnection.StartScheduler()
        Catch e As Exception
            HandleLostServerConnection()
        End Try

    End Sub

    ''%StopScheduler
    ''  Stops the Server's scheduler, which is needed to put outgoing messages on the serial line, etc.
    ''  (to stop getting information from the laserserver)
    ''
    ''%INPUTS/OUTPUTS:
    '' Input : None
    '' Returns : 
    ''
    ''%ASSUMPTIONS/LIMITATIONS/KNOWN PROBLEMS:
    ''
    ''----------------------------------------------------------------------------
    ''%REVISION HISTORY:
    ''Date       By          Reason
    ''
    Public Sub StopScheduler()

        ' Catching here lets BreakServerCommunicationsConnection go on to close the connections
        ' even when stopping the scheduler fails, because HandleLostServerConnection runs instead
        ' of the exception reaching it.
        Try
            LaserServerConnection.SerialConnection.StopScheduler()
        Catch e As Exception
            HandleLostServerConnection()
        End Try

    End Sub

    ''%SetSchedulerInterval
    ''  To set how often the serial communications are updated with the laser
    ''
    ''%INPUTS/OUTPUTS:
    '' Input :
    '' Returns : 
    ''
    ''%ASSUMPTIONS/LIMITATIONS/KNOWN PROBLEMS:
    ''
    ''----------------------------------------------------------------------------
    ''%REVISION HISTORY:
    ''Date       By          Reason
    ''
    Public Sub SetSchedulerInterval(ByVal interval As Double)

        ' Unlike StartScheduler and StopScheduler, this has no handler, so any exception from the
        ' connection goes to the caller.
        LaserServerConnection.SerialConnection.SetSchedulerInterval(interval)

    End Sub

    ''%GetSchedulerInterval
    ''  Gets the interval between serial updates to the laserserver
    ''
    ''%INPUTS/OUTPUTS:
    '' Input :
    '' Returns : Interval in ms
    ''
    ''%ASSUMPTIONS/LIMITATIONS/KNOWN PROBLEMS:
    ''
    ''----------------------------------------------------------------------------
    ''%REVISION HISTORY:
    ''Date       By          Reason
    ''
    Public Function GetSchedulerInterval() As Double

        ' The value is passed straight through from the connection with no handler, so a failure
        ' reaches the caller as an exception.
        Return LaserServerConnection.SerialConnection.GetSchedulerInterval()

    End Function

    ''%ReadParameterSetStatus
    ''  Reads on set of parameters into local array. Needed as distinct from read entire status as this
    ''  read can be carried out while another parameter set is active (ie being used).
    ''
    ''%INPUTS/OUTPUTS:
    '' Input :
    '' Returns : nothing
    ''
    ''%ASSUMPTIONS/LIMITATIONS/KNOWN PROBLEMS:
    ''
    ''----------------------------------------------------------------------------
    ''%REVISION HISTORY:
    ''Date       By          Reason
    Public Sub ReadParameterSetStatus(ByVal bytParameterSetNumber As Byte)

        ' The report is late-bound as Object and indexed with the ParameterSetReportArrayIndexes
        ' constants below, so index mismatches show up only at run time.
        Dim objParameterSetData As Object = Nothing    'object containing set report information

        Try
            ' The set number is used both to ask the server for the report and, below, as the
            ' index into clsParameterSetData, so it must be a valid index in that local array.
            objParameterSetData = LaserServerConnection.LaserData.ReadParameterSetReport(bytLaserNetworkIDNumber, bytParameterSetNumber)
        Catch
            HandleLostServerConnection()
            ' Returning here before any assignment leaves every objActual for this set unchanged,
            ' so a failed read never leaves a set half updated.
            Exit Sub
        End Try

        ' From here on, each report field is copied into the matching objActual. objDemand is not
        ' changed, so any edits the user has not yet sent survive a refresh.
        clsParameterSetData(bytParameterSetNumber).clsSaveName.objActual = _
            objParameterSetData(SaveNameIndex)
        clsParameterSetData(bytParameterSetNumber).clsShapeLibraryID.objActual = _
                objParameterSetData(ShapeLibraryIDIndex)

        clsParameterSetData(bytParameterSetNumber).clsMeanPowerTarget.objActual = _
            objParameterSetData(MeanPowerTargetIndex)
        clsParameterSetData(bytParameterSetNumber).clsPeakPowerTarget.objActual = _
            objParameterSetData(PeakPowerTargetIndex)
        clsParameterSetData(bytParameterSetNumber).clsEnergyTarget.objActual = _
            objParameterSetData(EnergyTargetIndex)

        clsParameterSetData(bytParameterSetNumber).clsMeanCurrentDemand.objActual = _
            objParameterSetData(MeanCurrentDemandIndex)
        clsParameterSetData(bytParameterSetNumber).clsPeakCurrentDemand.objActual = _
            objParameterSetData(PeakCurrentDemandIndex)
        clsParameterSetData(bytParameterSetNumber).clsModulationWidth.objActual = _
            objParameterSetData(ModulationWidthIndex)
        clsParameterSetData(bytParameterSetNumber).clsModulationFrequency.objActual = _
           objParameterSetData(ModulationFrequencyIndex)
        clsParameterSetData(bytParameterSetNumber).clsRampUpTime.objActual = _
            objParameterSetData(RampUpTimeIndex)
        clsParameterSetData(bytParameterSetNumber).clsRampDownTime.objActual = _
            objParameterSetData(RampDownTimeIndex)

        clsParameterSetData(bytParameterSetNumber).clsPeakPropGain.objActual = _
            objParameterSetData(PeakPropGainIndex)
        clsParameterSetData(bytParameterSetNumber).clsPeakIntegGain.objActual = _
            objParameterSetData(PeakIntegGainIndex)
        clsParameterSetData(bytParameterSetNumber).clsPeakDerivGain.objActual = _
            objParameterSetData(PeakDerivGainIndex)

        clsParameterSetData(bytParameterSetNumber).clsMeanPropGain.objActual = _
            objParameterSetData(MeanPropGainIndex)
        clsParameterSetData(bytParameterSetNumber).clsMeanIntegGain.objActual = _
            objParameterSetData(MeanIntegGainIndex)
        clsParameterSetData(bytParameterSetNumber).clsMeanDerivGain.objActual = _
            objParameterSetData(MeanDerivGainIndex)

        clsParameterSetData(bytParameterSetNumber).clsHighPowerTrip.objActual = _
            objParameterSetData(HighPowerTripIndex)
        clsParameterSetData(bytParameterSetNumber).clsLowPowerTrip.objActual = _
            objParameterSetData(LowPowerTripIndex)

        ' This field is indexed with ExternalVariModeNumber, not an ...Index constant;
        ' WriteEntireParameterSetStatusToServer uses the same constant, so reads and writes use
        ' the same slot.
        clsParameterSetData(bytParameterSetNumber).clsExternalVariMode.objActual = _
            objParameterSetData(ExternalVariModeNumber)

        clsParameterSetData(bytParameterSetNumber).clsExternalPowerControlEnabled.objActual = _
            objParameterSetData(ExternalPowerControlEnabledIndex)
        clsParameterSetData(bytParameterSetNumber).clsExternalTriggerEnabled.objActual = _
            objParameterSetData(ExternalTriggerEnabledIndex)
        clsParameterSetData(bytParameterSetNumber).clsVariMode.objActual = _
            objParameterSetData(VariModeIndex)
        clsParameterSetData(bytParameterSetNumber).clsExternalPowerControlMode.objActual = _
            objParameterSetData(ExternalPowerControlModeIndex)
        clsParameterSetData(bytParameterSetNumber).clsExternalTriggerMode.objActual = _
            objParameterSetData(ExternalTriggerModeIndex)
        clsParameterSetData(bytParameterSetNumber).clsFibrePierceEnabled.objActual = _
            objParameterSetData(FibrePierceEnabledIndex)
        clsParameterSetData(bytParameterSetNumber).clsExternalSimmerMode.objActual = _
            objParameterSetData(ExternalSimmerModeIndex)
        clsParameterSetData(bytParameterSetNumber).clsSimmerMode.objActual = _
            objParameterSetData(SimmerModeIndex)  ' added on 11/20/2010
        ' This is the last field copied. A field added to the report must be added both here and
        ' in WriteEntireParameterSetStatusToServer, or it will not be read or written.
        clsParameterSetData(bytParameterSetNumber).clsParameterSetChangeRampTime.objActual = _
            objParameterSetData(ParameterSetChangeRampTimeIndex)

    End Sub

    ''%WriteEntireParameterSetStatusToServer
    ''To write entire parameter set report back to server
    ''
    '' Returns
    ''
    ''%ASSUMPTIONS/LIMITATIONS/KNOWN PROBLEMS:
    ''
    ''----------------------------------------------------------------------------
    ''%REVISION HISTORY:
    ''Date       By          Reason
    Public Sub WriteEntireParameterSetStatusToServer(ByVal intParameterSetNumber As Integer)


        ' Declaring (30) gives 31 slots, 0 to 30. Every index constant used below must fall in
        ' that range, and any slot not assigned stays Nothing when the array is sent.
        Dim objParameterSets(30) As Object

        ' Only objDemand values are sent, so this method sends the requested values, not the last
        ' values read from the server.
        objParameterSets(SaveNameIndex) = _
            clsParameterSetData(intParameterSetNumber).clsSaveName.objDemand
        objParameterSets(ShapeLibraryIDIndex) = _
            clsParameterSetData(intParameterSetNumber).clsShapeLibraryID.objDemand
        objParameterSets(MeanPowerTargetIndex) = _
            clsParameterSetData(intParameterSetNumber).clsMeanPowerTarget.objDemand
        objParameterSets(PeakPowerTargetIndex) = _
            clsParameterSetData(intParameterSetNumber).clsPeakPowerTarget.objDemand
        objParameterSets(EnergyTargetIndex) = _
            clsParameterSetData(intParameterSetNumber).clsEnergyTarget.objDemand
        objParameterSets(MeanCurrentDemandIndex) = _
            clsParameterSetData(intParameterSetNumber).clsMeanCurrentDemand.objDemand
        objParameterSets(PeakCurrentDemandIndex) = _
            clsParameterSetData(intParameterSetNumber).clsPeakCurrentDemand.objDemand
        objParameterSets(ModulationWidthIndex) = _
            clsParameterSetData(intParameterSetNumber).clsModulationWidth.objDemand
        objParameterSets(ModulationFrequencyIndex) = _
            clsParameterSetData(intParameterSetNumber).clsModulationFrequency.objDemand
        objParameterSets(RampUpTimeIndex) = _
            clsParameterSetData(intParameterSetNumber).clsRampUpTime.objDemand
        objParameterSets(RampDownTimeIndex) = _
            clsParameterSetData(intParameterSetNumber).clsRampDownTime.objDemand
        objParameterSets(PeakPropGainIndex) = _
            clsParameterSetData(intParameterSetNumber).clsPeakPropGain.objDemand
        objParameterSets(PeakIntegGainIndex) = _
            clsParameterSetData(intParameterSetNumber).clsPeakIntegGain.objDemand
        objParameterSets(PeakDerivGainIndex) = _
            clsParameterSetData(intParameterSetNumber).clsPeakDerivGain.objDemand
        objParameterSets(MeanPropGainIndex) = _
            clsParameterSetData(intParameterSetNumber).clsMeanPropGain.objDemand
        objParameterSets(MeanIntegGainIndex) = _
            clsParameterSetData(intParameterSetNumber).clsMeanIntegGain.objDemand
        objParameterSets(MeanDerivGainIndex) = _
            clsParameterSetData(intParameterSetNumber).clsMeanDerivGain.objDemand
        objParameterSets(HighPowerTripIndex) = _
            clsParameterSetData(intParameterSetNumber).clsHighPowerTrip.objDemand
        objParameterSets(LowPowerTripIndex) = _
            clsParameterSetData(intParameterSetNumber).clsLowPowerTrip.objDemand

        ' This slot uses ExternalVariModeNumber as its index, the same constant the read method
        ' uses for this field.
        objParameterSets(ExternalVariModeNumber) = _
            clsParameterSetData(intParameterSetNumber).clsExternalVariMode.objDemand

        objParameterSets(ExternalPowerControlEnabledIndex) = _
            clsParameterSetData(intParameterSetNumber).clsExternalPowerControlEnabled.objDemand
        objParameterSets(ExternalTriggerEnabledIndex) = _
            clsParameterSetData(intParameterSetNumber).clsExternalTriggerEnabled.objDemand
        objParameterSets(VariModeIndex) = _
            clsParameterSetData(intParameterSetNumber).clsVariMode.objDemand
        objParameterSets(ExternalPowerControlModeIndex) = _
            clsParameterSetData(intParameterSetNumber).clsExternalPowerControlMode.objDemand
        objParameterSets(ExternalTriggerModeIndex) = _
            clsParameterSetData(intParameterSetNumber).clsExternalTriggerMode.objDemand
        objParameterSets(FibrePierceEnabledIndex) = _
            clsParameterSetData(intParameterSetNumber).clsFibrePierceEnabled.objDemand
        objParameterSets(ExternalSimmerModeIndex) = _
            clsParameterSetData(intParameterSetNumber).clsExternalSimmerMode.objDemand ' added on 11/20/2010
        objParameterSets(SimmerModeIndex) = _
            clsParameterSetData(intParameterSetNumber).clsSimmerMode.objDemand  ' added on 11/20/2010
        ' Every field read by ReadParameterSetStatus is written back here, so a demand that
        ' matches the last read sends the same report back.
        objParameterSets(ParameterSetChangeRampTimeIndex) = _
            clsParameterSetData(intParameterSetNumber).clsParameterSetChangeRampTime.objDemand

        Try
            ' The whole set is sent as one array through an indexed property assignment keyed by
            ' the set number; the local objActual values are not updated and change only when
            ' ReadParameterSetStatus runs again.
            LaserServerConnection.LaserData.WriteParameterSetReport(intParameterSetNumber) = objParameterSets

            ' LoadingNewParameterSet(True) runs only when the write did not throw, so a failed
            ' write never triggers it.
            LoadingNewParameterSet(True)
        Catch
            ' A failed write goes to the same lost-connection handling as a failed read, and no
            ' exception reaches the caller.
            HandleLostServerConnection()
        End Try

    End Sub

#End Region
End Class
