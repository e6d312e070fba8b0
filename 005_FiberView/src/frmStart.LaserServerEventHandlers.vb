Option Explicit On

Imports System.Threading
Imports FLCONST2
Imports FLCONST2.LaserConstants
Imports PRIRIVIK

Partial Public Class frmStart
    Inherits System.Windows.Forms.Form

#Region "LasersEvent Handlers"

    ''' <summary>   Communications error from a laser. </summary>
    ''' <param name="byLaserNetworkIDNumber">   The communication's target laser Id# on this serial port. </param>
    ''' <param name="byFailCode">               Communication error code. </param>
    ''' <param name="strFailData">     Failed message/data sent to the laser. The may be programmably identifiable info.  </param>
    Private Sub LaserServerEvents_CommunicationsError(ByRef byLaserNetworkIDNumber As Byte, ByRef byFailCode As Byte, ByRef strFailData As String) Handles LaserServerEvents.CommunicationsError

        Dim strCommsErrorText As String = ""            'text string to hold communications error description

        ' Events can be raised off the UI thread, so the call is re-posted to the form's thread
        ' and this pass exits. Any exception from Invoke is swallowed here, so a failed marshal
        ' drops the error silently.
        If InvokeRequired Then
            Dim d As New CommunicationsErrorEventDelegate(AddressOf LaserServerEvents_CommunicationsError)
            Try
                Invoke(d, New Object() {bytLaserNetworkIDNumber, byFailCode, strFailData})
            Catch ex As Exception
            End Try
            Exit Sub
        End If

        ' These two failures are recognised by exact message text, not by fail code. A change to
        ' the text sent with the event would send them into the Select Case below.
        If strFailData = "No Laser Found" Then

            Dim myMsgBox As New frmMsgBox        'New message box
            If modAppDefs.typeOfLaserCommunication = LaserConstants.TypeOfLaserConnection.etLaserSerialConnection Then  'if looking for a laser on a serial port

                myMsgBox.ShowDialog(My.Resources.FiberViewResource.rs_Information, My.Resources.FiberViewResource.rs_No_Lasers_Found, String.Concat("The last connection was interrupted. Please try again" & vbCrLf & vbCrLf & My.Resources.FiberViewResource.rs_Connection_Cancelled), "", MessageBoxButtons.OK)
            Else 'end if looking for a laser on a serial port

                myMsgBox.ShowDialog(My.Resources.FiberViewResource.rs_Information, My.Resources.FiberViewResource.rs_No_Lasers_Found, String.Concat("Check IPV4 Properties" & vbCrLf & My.Resources.FiberViewResource.rs_Connection_Cancelled), "", MessageBoxButtons.OK) 'display information message to user

            End If
            ' In both named-failure branches the connection is broken and the search buttons
            ' re-enabled. strCommsErrorText stays empty in these branches, so any system event
            ' logged below for them carries no text.
            BreakServerCommunicationsConnection()

            btnSearchForLasers.Enabled = True 'reset ethernet search buttons
            btnStopLaserSearch.Enabled = True

            tmrEstablishCommsTimeout.Interval = 50 'make timer tick immediately
        ElseIf strFailData = "No network adapter found for selected IP address" Then

            Dim myMsgBox As New frmMsgBox        'New message box
            myMsgBox.ShowDialog(My.Resources.FiberViewResource.rs_Information, My.Resources.FiberViewResource.rs_No_Lasers_Found, "No network adapter found for selected IP address" & vbCrLf & vbCrLf & "Check IPV4 Properties" & vbCrLf & vbCrLf & My.Resources.FiberViewResource.rs_Connection_Cancelled, "", MessageBoxButtons.OK)
            BreakServerCommunicationsConnection()

            btnSearchForLasers.Enabled = True 'reset ethernet search buttons
            btnStopLaserSearch.Enabled = True

            tmrEstablishCommsTimeout.Interval = 50 'make timer tick immediately
        Else
            'Convert laser message into decodable text string
            Select Case byFailCode              'decode laser failure message

                ' Codes 10 to 16 come from the laser. Code 16 and any unlisted code give the same
                ' unknown-error text.
                Case 10
                    strCommsErrorText = My.Resources.FiberViewResource.rs_Laser_Communications_Problem
                Case 11
                    strCommsErrorText = My.Resources.FiberViewResource.rs_frmStart_Checksum_Fail___ & strFailData
                Case 12
                    strCommsErrorText = My.Resources.FiberViewResource.rs_frmStart_Invalid_message_for_this_Laser_type
                Case 13
                    ' Only code 13 passes its data through DecodeMessageFail. Codes 11 and 14
                    ' append the raw data as it stands.
                    strCommsErrorText = My.Resources.FiberViewResource.rs_frmStart_Message_failed___ & DecodeMessageFail(strFailData)
                Case 14
                    strCommsErrorText = My.Resources.FiberViewResource.rs_frmStart_Message_timeout___ & strFailData
                Case 15
                    strCommsErrorText = My.Resources.FiberViewResource.rs_frmStart_Wrong_Laser_replied
                Case 16
                    strCommsErrorText = My.Resources.FiberViewResource.rs_frmStart_Unknown_Communications_Error
                Case Else
                    strCommsErrorText = My.Resources.FiberViewResource.rs_frmStart_Unknown_Communications_Error
            End Select
        End If

        'Trap communications error as a system event
        If byFailCode = 14 And Not modAppDefs.booCommsTimeoutLoggingDisabled Then
            ' Timeouts (code 14) are logged as system event 203 unless timeout logging is
            ' disabled. Every other code is logged as event 211 unless error logging is disabled.
            strSystemEventText2 = strCommsErrorText
            shoSystemEventNum = 203
            TrapSystemEvents()
        ElseIf (byFailCode <> 14) And Not (modAppDefs.booCommsErrorsLoggingDisabled) Then
            strSystemEventText2 = strCommsErrorText
            shoSystemEventNum = 211
            TrapSystemEvents()
        ElseIf byFailCode = 13 Then
            ' Reached only for code 13 when comms error logging is disabled. A logged code 13
            ' never reaches TrapErrors.
            TrapErrors(strCommsErrorText)
        End If
    End Sub

    ''' <summary>   Communications has been successfully established with a laser. </summary>
    ''' <param name="bytLaserNetworkIDNumber">  The communication's target laser Id# on this serial port. </param>
    Private Sub LaserServerEvents_ConnectionEstablished(ByRef bytLaserNetworkIDNumber As Byte) Handles LaserServerEvents.ConnectionEstablished

        ' Unlike the error handler there is no Try here, so an exception from Invoke propagates
        ' back to the thread that raised the event.
        If InvokeRequired Then
            Dim d As New ConnectionEstablishedEventDelegate(AddressOf LaserServerEvents_ConnectionEstablished)
            Invoke(d, New Object() {bytLaserNetworkIDNumber})
            Exit Sub
        End If

        ' When ReadLaserEthernetSettings is set, this connection only syncs settings, so the
        ' start-screen buttons are left as they are.
        If Not ReadLaserEthernetSettings Then                              'if not syncing with firmware and establishing comms

            btnSearchForLasers.Visible = False              'Hide Button
            btnStopLaserSearch.Visible = False              'Hide Button
            btnCommsSettings.Visible = False              'Hide Button
            btnSimulation.Visible = False
            btnConfig.Visible = False              'Hide Button
            btnExit.Visible = False            'Hide Button

            btnConnectToLaser.BackColor = Color.SteelBlue
            btnConnectToLaser.Visible = False              'Hide Button
            btnConnectToLaser.Text = My.Resources.FiberViewResource.rs_Connect_To_Laser & " "

        End If

        'When laser is first connected, poll it to find configuration type


        If IsFiberViewToOpen() Then

            ' The scheduler is started before any task is queued. The main controller version is
            ' read at once through ExecuteSingleCommunicationsTask, while the power supply version
            ' is only queued.
            StartScheduler()                        'start task scheduler

            ' The connection has succeeded, so the timeout timer must not fire and treat it as a
            ' failure.
            tmrEstablishCommsTimeout.Enabled = False
            ' The extended zone status message is used only when clsLaserSpec reports support for
            ' it.
            If clsLaserSpec.booExtendedZoneStatusMessagingSupported Then
                AddSchedulerTask("ReadZoneStatusEx," & Format(LaserConstants.LaserControlZones.LaserControlZone, "") & ",1")
            Else
                AddSchedulerTask("ReadZoneStatus," & Format(LaserConstants.LaserControlZones.LaserControlZone, "") & ",1")
            End If
            ReadParameterLimits()
            ReadConfigurationReport()
            ExecuteSingleCommunicationsTask("ReadVersionNumber," & Format(LaserControlZones.LaserSystemZone, "") & ",1," & Format(ControlZoneDevices.laserMainController, ""))
            AddSchedulerTask("ReadVersionNumber," & Format(LaserControlZones.LaserSystemZone, "") & ",1," & Format(ControlZoneDevices.laserPowerSupply, ""))
            ' Capability detection starts only after the version and configuration reads have been
            ' issued.
            tmrDetermineLaserCapability.Enabled = True

        End If

        ' IsFiberViewToOpen is False whenever ReadLaserEthernetSettings is True, so this block and
        ' the one above never both run. In download mode neither runs.
        If ReadLaserEthernetSettings Then   'Always do this to make sure that laser identification is accurate, even if we are only syncing with the laser

            ExecuteSingleCommunicationsTask("ReadVersionNumber," & Format(LaserConstants.LaserControlZones.LaserSystemZone, "") & ",1," & Format(LaserConstants.ControlZoneDevices.laserMainController, "")) 'Read laser software version
            tmrDetermineLaserCapability.Enabled = True

        End If

        If typeOfLaserCommunication = TypeOfLaserConnection.etLaserEthernetConnection Then


            ' All three status boxes get the same text, so the status is the same whichever tab is
            ' shown.
            txBxConStatus.Text = My.Resources.FiberViewResource.rs_frmStart_Connected_to_ & vbCrLf & LaserServerConnection.LaserData.strLaserName & vbCrLf & strIPAddress 'Update comms status for ethernet 
            txbxSerialConStatus.Text = My.Resources.FiberViewResource.rs_frmStart_Connected_to_ & vbCrLf & LaserServerConnection.LaserData.strLaserName & vbCrLf & strIPAddress 'Update comms status for ethernet
            txbxEtherConStatus.Text = My.Resources.FiberViewResource.rs_frmStart_Connected_to_ & vbCrLf & LaserServerConnection.LaserData.strLaserName & vbCrLf & strIPAddress 'Update comms status for ethernet

            'Save last communications settings to registry
            LastLaserDetails = strIPAddress & ","
            ' LastLaserDetails holds three comma-separated fields. For Ethernet the first field is
            ' the IP address.
            LastLaserDetails &= LaserServerConnection.LaserData.strLaserName & ","
            LastLaserDetails &= clsLaserSpec.strSerialNumber

        Else


            txBxConStatus.Text = My.Resources.FiberViewResource.rs_frmStart_Connected_to_ & vbCrLf & LaserServerConnection.LaserData.strLaserName & " " & My.Resources.FiberViewResource.rs_frmStart__on_serial_port_ & Format(bytLaserCommPort, "") & vbCrLf & My.Resources.FiberViewResource.rs_frmStart__at_ & Format(lonBaudRate, "") & My.Resources.FiberViewResource.rs_frmStart__baud 'Update comms status for serial port
            txbxSerialConStatus.Text = My.Resources.FiberViewResource.rs_frmStart_Connected_to_ & vbCrLf & LaserServerConnection.LaserData.strLaserName & " " & My.Resources.FiberViewResource.rs_frmStart__on_serial_port_ & Format(bytLaserCommPort, "") & vbCrLf & My.Resources.FiberViewResource.rs_frmStart__at_ & Format(lonBaudRate, "") & My.Resources.FiberViewResource.rs_frmStart__baud 'Update comms status for Serial PC
            txbxEtherConStatus.Text = My.Resources.FiberViewResource.rs_frmStart_Connected_to_ & vbCrLf & LaserServerConnection.LaserData.strLaserName & " " & My.Resources.FiberViewResource.rs_frmStart__on_serial_port_ & Format(bytLaserCommPort, "") & vbCrLf & My.Resources.FiberViewResource.rs_frmStart__at_ & Format(lonBaudRate, "") & My.Resources.FiberViewResource.rs_frmStart__baud 'Update comms status for Serial PC
            ' For serial the first field is port and baud, e.g. port 3 at 57600 gives "COM3:
            ' 57600,<name>,<serial number>".
            LastLaserDetails = "COM" & Format(bytLaserCommPort, "") & ": " & Format(lonBaudRate, "") & ","
            LastLaserDetails &= LaserServerConnection.LaserData.strLaserName & ","
            LastLaserDetails &= clsLaserSpec.strSerialNumber

        End If

        ' This is written on every successful connection, including sync-only ones, under the
        ' branded user key plus "Config".
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & "Config", "LastLaserDetails", LastLaserDetails)

        'Add Standard Laser Tasks to scheduler so that stats are updated to Laser properties at 1hz

        If IsFiberViewToOpen() Then

            ' The periodic tasks are queued only when the full application is opening, not during
            ' sync or download.
            AddSchedulerTask("ReadParameterSet,1")  'Get current parameter set info (so that lazy pulse value can be written to Laser during warm-up)
            AddSchedulerTask("ReadAlarmValue") 'Get highest alarm value
            AddSchedulerTask("ReadWarningValues") 'Get warning values
            ' The interlock task depends on byLaserStyle: 0 and 2, then 1, 3, 128 and 129, then 4,
            ' then 130. Any other style gets no interlock task.
            If LaserServerConnection.LaserData.byLaserStyle = 0 Or LaserServerConnection.LaserData.byLaserStyle = 2 Then 'Latest legacy lasers
                AddSchedulerTask("ReadLaserInterlockStatus")
            ElseIf LaserServerConnection.LaserData.byLaserStyle = 1 Or LaserServerConnection.LaserData.byLaserStyle = 3 Or LaserServerConnection.LaserData.byLaserStyle = 128 Or LaserServerConnection.LaserData.byLaserStyle = 129 Then ' S80F/S80S(128/129)/S100
                AddSchedulerTask("ReadLaserHPFLInterlockStatus")
            ElseIf LaserServerConnection.LaserData.byLaserStyle = 4 Then 'Latest legacy lasers with long interlock tasks
                AddSchedulerTask("ReadLaserStyle4InterlockStatus")
            ElseIf LaserServerConnection.LaserData.byLaserStyle = 130 Then 's120F
                AddSchedulerTask("ReadInterlockStatus,0")
                ' Style 130 also gets a laser temperature reading alongside its interlock status.
                AddSchedulerTask("ReadLaserTemp,0,1")
            End If
            ' Protection-mode reads by style: 129 reads 50, 51 and 52 when vhpConfiguration is 0,
            ' otherwise only 51. Style 130 reads only 52. Every other style reads 1 and 2 plus the
            ' lazy pulse time.
            If LaserServerConnection.LaserData.byLaserStyle = 129 Then
                If clsLaserSpec.vhpConfiguration = 0 Then 'The laser has PFL protection mode control
                    AddSchedulerTask("ReadProtectionModeConfiguration,50") 'CF
                    AddSchedulerTask("ReadProtectionModeConfiguration,51") 'PFL
                    AddSchedulerTask("ReadProtectionModeConfiguration,52") 'VHP
                Else
                    AddSchedulerTask("ReadProtectionModeConfiguration,51") 'PFL
                End If
                ' The trial period and oscillator zone status are read only for style 129.
                AddSchedulerTask("ReadTrialPeriodInformation") 'Get current values of Trial Period Hrs & Mins
                AddSchedulerTask("ReadZoneStatus," & Format(LaserConstants.LaserControlZones.oscillatorZone, "") & "," & Convert.ToString(1))
            ElseIf LaserServerConnection.LaserData.byLaserStyle = 130 Then
                AddSchedulerTask("ReadProtectionModeConfiguration,52") 'VHP
            Else
                AddSchedulerTask("ReadProtectionModeConfiguration,1") 'VHP
                AddSchedulerTask("ReadProtectionModeConfiguration,2") 'EP RP LP
                AddSchedulerTask("ReadVariableZoneParameter," & Format(LaserControlZones.LaserControlZone, "") & ",1," & Format(VariableZoneParameters.vzpLazyPulseTime, "")) 'NEW FOR FLMOPA
            End If

            ' Shutter state tasks are queued only for styles 1, 3 and 129.
            If LaserServerConnection.LaserData.byLaserStyle = 1 Or LaserServerConnection.LaserData.byLaserStyle = 3 Or LaserServerConnection.LaserData.byLaserStyle = 129 Then
                AddSchedulerTask("ReadShutterOpenState") 'NEW FOR FLMOPA
                AddSchedulerTask("ReadShutterEnabledState") 'NEW FOR FLMOPA
                AddSchedulerTask("ReadShutterRemoteState") 'NEW FOR FLMOPA

            End If

        End If

    End Sub

    ''' <summary>   Communications failed to be established with a laser. </summary>
    ''' <param name="byLaserNetworkIDNumber">   The communication's target laser Id# on this serial port. </param>
    ''' <param name="byFailCode">               Comm connection establishment error code. </param>
    Private Sub LaserServerEvents_ConnectionFailed(ByRef byLaserNetworkIDNumber As Byte, ByRef byFailCode As Byte) Handles LaserServerEvents.ConnectionFailed

        If InvokeRequired Then
            Dim d As New ConnectionFailedEventDelegate(AddressOf LaserServerEvents_ConnectionFailed)
            Invoke(d, New Object() {bytLaserNetworkIDNumber, byFailCode})
            Exit Sub
        End If

        'The read Laser Software version operations is both a background operation to and foreground operation to work out what type of Laser is connectedto the specified comms port.
        'Clear any flags relating to reading Laser firmware that were set before any message failure
        ReadLaserEthernetSettings = False

        ' Server communications are closed before the UI is reset, so no further events from this
        ' attempt update the controls.
        BreakServerCommunicationsConnection()               'Close server communications
        Dim errString As String 'Holds error details for presentation to the user and for logging

        ''''''''''''''''''' Tidy Up Graphics on Connect Failed Event '''''''''''''''''''

        tmrEstablishCommsTimeout.Enabled = False        'stop timer counting for connection timeout

        ' Every known code except 2 also shows a message box. Code 2 only sets the status text.
        Select Case byFailCode                          'convert failure code to an error message string

            Case 1 'no laser port open
                errString = My.Resources.FiberViewResource.rs_frmStart_No_Port_Open
                MsgBox(My.Resources.FiberViewResource.rs_frmStart_No_serial_port_open_, MsgBoxStyle.Exclamation, My.Resources.FiberViewResource.rs_frmStart_Serial_Port_Fault) 'Display error message box - this should not happen
            Case 2 'port refused to open
                errString = My.Resources.FiberViewResource.rs_frmStart_Failed_To_Open_Port 'Display error message on button
            Case 3 'another application has got the serial port open
                errString = My.Resources.FiberViewResource.rs_frmStart_Port_Already_Open                                                                                                         'Display error message on button
                MsgBox(My.Resources.FiberViewResource.rs_frmStart_Serial_port_ & Format(bytLaserCommPort, "") & My.Resources.FiberViewResource.rs_frmStart__is_already_in_use_by_another_application_, MsgBoxStyle.Exclamation, My.Resources.FiberViewResource.rs_frmStart_Serial_Port_Fault) 'Display error message box
            Case 4 'Laser type is not suitable for this software version
                errString = My.Resources.FiberViewResource.rs_frmStart_Unsupported_Laser                                                                                                         'Display error message on button
                MsgBox(My.Resources.FiberViewResource.rs_frmStart_The_connected_Laser_is_not_supported_, MsgBoxStyle.Exclamation, My.Resources.FiberViewResource.rs_frmStart_Unsupported_Laser) 'Display error message box
            Case 5 'Laser is not connected
                errString = My.Resources.FiberViewResource.rs_frmStart_Laser_Not_Connected
                MsgBox(My.Resources.FiberViewResource.rs_frmStart_There_is_no_Laser_connected_to_the_serial_port_ & Environment.NewLine _
                       & Environment.NewLine & My.Resources.FiberViewResource.rs_frmStart_1__Check_cable_connections_ & Environment.NewLine _
                       & Environment.NewLine & My.Resources.FiberViewResource.rs_frmStart_2__Check_baud_rate_settings_, MsgBoxStyle.Exclamation, My.Resources.FiberViewResource.rs_frmStart_Laser_Not_Connected) 'Display error message box
            Case 6 'Laser is not recognised (this will occur if the software version table tag field is incorrect)
                errString = My.Resources.FiberViewResource.rs_frmStart_Laser_Not_Recognised
                MsgBox(My.Resources.FiberViewResource.rs_frmStart_The_connected_Laser_is_not_configured_, MsgBoxStyle.Exclamation, My.Resources.FiberViewResource.rs_frmStart_Unconfigured_Laser) 'Display error message box
            Case 7 'Dll not found
                errString = My.Resources.FiberViewResource.rs_frmStart_Communications_Dll_Missing
                MsgBox(My.Resources.FiberViewResource.rs_frmStart_The_serial_communications_Dll_could_not_be_found_, MsgBoxStyle.Exclamation, My.Resources.FiberViewResource.rs_frmStart_Dll_Missing) 'Display error message box
            Case 8
                errString = My.Resources.FiberViewResource.rs_frmStart_Unknown_Communications_Error
                MsgBox(My.Resources.FiberViewResource.rs_frmStart_An_unknown_communications_error_has_occurred_, MsgBoxStyle.Exclamation, My.Resources.FiberViewResource.rs_frmStart_Unknown_Error) 'Display error message box
            Case Else
                errString = My.Resources.FiberViewResource.rs_frmStart_Unknown_Communications_Error
                MsgBox(My.Resources.FiberViewResource.rs_frmStart_An_unknown_communications_error_has_occurred_, MsgBoxStyle.Exclamation, My.Resources.FiberViewResource.rs_frmStart_Unknown_Error) 'Display error message box
        End Select

        'At the start comms establishment phase - no laser connected
        txBxConStatus.Text = My.Resources.FiberViewResource.rs_frmStart_Failed_to_communicate_with_Laser_ & Format(bytLaserNetworkIDNumber, "") & vbCrLf & My.Resources.FiberViewResource.rs_frmStart___Check_communications_connections_ & " " & errString 'update status text box  
        ' The failure text shows the network ID passed with the event and the mapped error string.
        txbxSerialConStatus.Text = My.Resources.FiberViewResource.rs_frmStart_Failed_to_communicate_with_Laser_ & Format(bytLaserNetworkIDNumber, "") & vbCrLf & My.Resources.FiberViewResource.rs_frmStart___Check_communications_connections_ & " " & errString 'update status text box  
        txbxEtherConStatus.Text = My.Resources.FiberViewResource.rs_frmStart_Failed_to_communicate_with_Laser_ & Format(bytLaserNetworkIDNumber, "") & vbCrLf & My.Resources.FiberViewResource.rs_frmStart___Check_communications_connections_ & " " & errString 'update status text box


        btnSearchForLasers.Visible = True       'Show Button
        btnStopLaserSearch.Visible = True       'Show Button
        btnSimulation.Visible = True       'Show Button
        btnCommsSettings.Enabled = True       'Make button enabled 
        btnExit.Visible = True       'Show  Button
        btnConnectToLaser.Enabled = True
        btnConnectToLaser.Visible = True
        btnConnectToLaser.BackColor = Color.SteelBlue
        ' Cleared here, and again in the connection-defaults branch below, so either path leaves
        ' no attempt marked as in progress.
        connectionInProgress = False            'connection no longer in progress

        ' In download, verify or version-read mode the whole UI goes back to its unconnected
        ' default.
        If IsDownloadFunction() Then    'This is the embedded software download function
            SetGUIToDefaultState()      'reset the UI to the default unconnected state
        End If

        If tabConnectionMethod.SelectedIndex = 0 Then ' Connect to laser configuration screen is open
            ' With tab 0 selected, a retry starts at once by calling the click handler directly
            ' with a dummy sender.
            btnRetryComms_Click(New Object, New EventArgs)
        Else ' Connection defaults

            cboPortNum.Enabled = True
            cboBaudRate.Enabled = True
            txtIPAddress.Enabled = True
            btnConnectToLaser.Enabled = True
            btnConnectToLaser.Text = My.Resources.FiberViewResource.rs_Connect_To_Laser & " "
            btnConnectToLaser.ForeColor = Color.White
            btnConnectToLaser.BackColor = Color.Green

            btnCommsSettings.Enabled = True
            btnSimulation.Enabled = True
            btnConfig.Enabled = True
            connectionInProgress = False
            ' ListView.Clear removes columns as well as items.
            listVwLasersFound.Clear()
            txBxConStatus.Text = My.Resources.FiberViewResource.rs_No_Laser_Selected
            txbxSerialConStatus.Text = ""
            txbxEtherConStatus.Text = ""


        End If
    End Sub

    Private Sub LaserServerEvents_SchedulerStarted(ByRef byLaserNetworkIDNumber As Byte) Handles LaserServerEvents.SchedulerStarted

        ' The scheduler handlers only set a flag and touch no control, so they do not marshal to
        ' the UI thread.
        booCommsSchedulerOn = True

    End Sub

    Private Sub LaserServerEvents_SchedulerStopped(ByRef byLaserNetworkIDNumber As Byte) Handles LaserServerEvents.SchedulerStopped

        booCommsSchedulerOn = False

    End Sub

#End Region

#Region "Software function routines"                                        'This region contains routines used during software version detection

    ''' <summary>             Find if the current function is the download function </summary>
    ''' <returns>   True if is download function, false if not.  </returns>
    Private Function IsDownloadFunction()         'Determines current function of software

        ' Any one of the three embedded-software flags counts as download mode.
        If readEmbeddedSoftwareVers Or downloadEmbeddedCode Or verifyEmbeddedCode Then

            Return True
            'This is the QA download code

        Else

            Return False

        End If

    End Function

    ''' <summary>             Find if the current function is a communications and readback only </summary>
    ''' <returns>   True if is false if not.  </returns>
    Private Function IsFiberViewToOpen()         'Determines current function of software

        ' The full application opens only when neither sync-only nor download mode is active.
        If ReadLaserEthernetSettings Or IsDownloadFunction() Then
            Return False
        End If

        Return True

    End Function

#End Region

End Class
