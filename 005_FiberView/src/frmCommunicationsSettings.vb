' Shows and edits how the application talks to the laser: connection method, serial port and baud
' rate, the Ethernet address, mask, gateway and port, and a watchdog per interface. On load it
' localises the captions, fills the combo boxes and places the panels. It then reads the current
' configuration through frmStart and copies the shared module-level variables into the controls.
' Watchdog edits are sent at once as SetInterfaceConfiguration tasks. Ethernet values are
' validated and sent together as one SetEthernetConfiguration task, after which a timer closes the
' form. booFormLoaded is set only after loading, so controls filled during Load send nothing.
Imports FLCONST2.LaserConstants
Imports System.Net

Public Class frmCommunicationsSettings
    Private BrandString As New FiberViewClassLib.clsBrandingStrings
    ''' <summary>
    ''' Guards the four watchdog change handlers. It stays False while Load sets SelectedIndex and
    ''' Value on those controls, so filling them does not send commands to the laser.
    ''' </summary>
    Private booFormLoaded As Boolean = False

    ''' <summary>
    ''' Sets each caption from the FiberViewResource resources so the form follows the current UI
    ''' language. Load calls it before anything else.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()

        Me.Text = My.Resources.FiberViewResource.rs_frmCommunicationsSettings_frmCommunicationsSettings_T
        Me.labLaserNetworkIDNumber.Text = My.Resources.FiberViewResource.rs_frmCommunicationsSettings_labLaserNetworkIDNumber_T
        Me.btnOK.Text = My.Resources.FiberViewResource.rs_OK
        Me.labBaudRate.Text = My.Resources.FiberViewResource.rs_frmCommunicationsSettings_labBaudRate_T
        Me.labSerialPortNumber.Text = My.Resources.FiberViewResource.rs_frmCommunicationsSettings_labSerialPortNumber_T
        Me.labLaserIdentificationSeparator.Text = My.Resources.FiberViewResource.rs_frmCommunicationsSettings_labLaserIdentificationSeparator_T
        Me.labLaserIdentification.Text = My.Resources.FiberViewResource.rs_frmCommunicationsSettings_labLaserIdentification_T
        Me.labConnection.Text = My.Resources.FiberViewResource.rs_frmCommunicationsSettings_labConnection_T
        Me.labConnectionSeparator.Text = My.Resources.FiberViewResource.rs_frmCommunicationsSettings_labConnectionSeparator_T
        Me.labConnectionMethod.Text = My.Resources.FiberViewResource.rs_frmCommunicationsSettings_labConnectionMethod_T
        Me.labRS232WatchdogTimeoutPeriod.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labRS232WatchdogTimeoutPeriod_T
        Me.labRS232Watchdog.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labRS232Watchdog_T
        Me.labTCPIPWatchdogTimeoutPeriod.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labTCPIPWatchdogTimeoutPeriod_T
        Me.labTCPIPWatchdog.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labTCPIPWatchdog_T
        lblIPAddress.Text = My.Resources.FiberViewResource.rs_IP_Address
        Label2.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labTCPIPDefaultGateway_T
        lblMask.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labTCPIPSubnetMask_T
        lblPort.Text = My.Resources.FiberViewResource.rs_Port_Number
        Me.labTCPIPAddressMode.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labTCPIPAddressMode_T
        Me.btnSetEthernetValues.Text = My.Resources.FiberViewResource.rs_Set
        Me.labTCPIPWatchdog.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labTCPIPWatchdog_T
        Me.labTCPIPWatchdogTimeoutPeriod.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labTCPIPWatchdogTimeoutPeriod_T
    End Sub

    ''' <summary>
    ''' The order matters. Panels are positioned and hidden first, then the lists are filled, then
    ''' the shared values are displayed, and only then is booFormLoaded set.
    ''' </summary>
    Private Sub frmCommunicationsSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WriteLanguageStringsAuto()
        InitPanels()
        Me.btnOK.BringToFront()

        cboLaserNetworkIDNumber.DropDownStyle = ComboBoxStyle.DropDownList
        ' Only network ID 1 is offered, and DropDownList stops the user typing another.
        cboLaserNetworkIDNumber.Items.Insert(0, "1")
        cboLaserNetworkIDNumber.SelectedIndex = 0
        ' Index 0 is Fixed and index 1 is DHCP, matching the 0/1 values of intTCPIPAddressMode
        ' that are read and written elsewhere in this form.
        cboTCPIPAddressMode.Items.Insert(0, My.Resources.FiberViewResource.rs_frmLaserConnection_Fixed)
        cboTCPIPAddressMode.Items.Insert(1, My.Resources.FiberViewResource.rs_frmLaserConnection_DHCP)

        ' Items go in the order Enabled, Disabled because the watchdog combo boxes are selected
        ' and compared using LaserWatchdogStatus values as indexes.
        cboTCPIPWatchdog.Items.Insert(0, My.Resources.FiberViewResource.rs_frmLaserConnection_Enabled)
        cboTCPIPWatchdog.Items.Insert(1, My.Resources.FiberViewResource.rs_frmLaserConnection_Disabled)
        ' Limits the timeout to 1–30. Because of that range, the CByte conversion in
        ' SetNewCommunicationsWatchdogSettings cannot overflow. A stored period outside the range
        ' makes the Value assignment throw, which lands in the Catch of
        ' DisplayVariableCommunicationsParameters.
        nudTCPIPWatchdogTimeoutPeriod.Minimum = 1
        nudTCPIPWatchdogTimeoutPeriod.Maximum = 30

        ' Selecting index 0 raises SelectedIndexChanged, whose handler hides both panels and shows
        ' the TCP/IP one.
        cboLaserConnectionMethod.Items.Insert(0, My.Resources.FiberViewResource.rs_frmCommunicationsSettings_TCP_IP)
        cboLaserConnectionMethod.SelectedIndex = 0
        panTCPIPSettings.Visible = True

        ' The serial entry is added after the first selection, at index 1, which is the index the
        ' SelectedIndexChanged handler maps to the serial panel.
        cboLaserConnectionMethod.Items.Insert(1, My.Resources.FiberViewResource.rs_frmCommunicationsSettings_Serial_Port)
        cboSerialPortNumber.DropDownStyle = ComboBoxStyle.DropDownList
        cboBaudRate.DropDownStyle = ComboBoxStyle.DropDownList

        cboRS232Watchdog.DropDownStyle = ComboBoxStyle.DropDownList
        cboRS232Watchdog.Items.Insert(0, My.Resources.FiberViewResource.rs_frmLaserConnection_Enabled)
        cboRS232Watchdog.Items.Insert(1, My.Resources.FiberViewResource.rs_frmLaserConnection_Disabled)
        nudRS232WatchdogTimeoutPeriod.Minimum = 1
        nudRS232WatchdogTimeoutPeriod.Maximum = 30

        ' For a serial connection each list holds only the current value. For example, port 3 at
        ' 115200 shows "COM3" and "115200". Selecting method index 1 then swaps the visible panel
        ' to the serial settings.
        If typeOfLaserCommunication = TypeOfLaserConnection.Serial Then
            cboSerialPortNumber.Items.Insert(0, "COM" + bytLaserCommPort.ToString)
            cboSerialPortNumber.SelectedIndex = 0
            cboBaudRate.Items.Insert(0, lonBaudRate.ToString)
            cboBaudRate.SelectedIndex = 0
            cboLaserConnectionMethod.SelectedIndex = 1
            panSerialPortSettings.Visible = True
        Else                 ' i.e. the connection is Ethernet
            ' Over Ethernet the serial lists show only a not-in-use entry.
            cboSerialPortNumber.Items.Insert(0, My.Resources.FiberViewResource.rs_NotInUse)
            cboSerialPortNumber.SelectedIndex = 0
            cboBaudRate.Items.Insert(0, My.Resources.FiberViewResource.rs_NotInUse)
            cboBaudRate.SelectedIndex = 0
        End If
        ' Runs while booFormLoaded is still False, so the watchdog values it assigns are not sent
        ' back to the laser.
        DisplayVariableCommunicationsParameters()
        booFormLoaded = True
    End Sub

    ''' <summary>
    ''' The two panels overlap roughly the same area, so they get fixed positions and sizes and both
    ''' start hidden. Only the one matching the selected connection method is shown later.
    ''' </summary>
    Private Sub InitPanels()
        panSerialPortSettings.Visible = False
        panSerialPortSettings.Top = 140
        panSerialPortSettings.Left = 14
        panSerialPortSettings.Height = 196
        panSerialPortSettings.Width = 269

        panTCPIPSettings.Visible = False
        panTCPIPSettings.Top = 120
        panTCPIPSettings.Left = 12
        panTCPIPSettings.Height = 348
        panTCPIPSettings.Width = 269

        HideAllPanels()
    End Sub

    ''' <summary>
    ''' Calls frmStart.ReadCommunicationsConfigurationStatusReport before reading the shared TCP/IP
    ''' and watchdog variables into the controls. Any exception in the block, including one from
    ''' that call, goes to the Catch, leaving the controls partly filled. The Ethernet Set handler
    ''' also calls this to restore the fields after rejecting an entry.
    ''' </summary>
    Private Sub DisplayVariableCommunicationsParameters()

        Try
            frmStart.ReadCommunicationsConfigurationStatusReport()

            Dim ipParse As System.Net.IPAddress = Nothing

            If Net.IPAddress.TryParse(strTCPIPFixedModeAddress, ipParse) = True Then
            Else
                strTCPIPFixedModeAddress = "0.0.0.0"
            End If
            Dim strHostAddressParts() As String = strTCPIPFixedModeAddress.Split("."c)
            mxTextBxIPAddress1.Text = strHostAddressParts(0)
            mxTextBxIPAddress2.Text = strHostAddressParts(1)
            mxTextBxIPAddress3.Text = strHostAddressParts(2)
            mxTextBxIPAddress4.Text = strHostAddressParts(3)

            ipParse = Nothing
            ' Same reset as for the host address, applied to the shared gateway variable.
            If Net.IPAddress.TryParse(strTCPIPDefaultGateway, ipParse) = True Then
            Else
                strTCPIPDefaultGateway = "0.0.0.0"
            End If

            Dim strGatewayParts() As String = strTCPIPDefaultGateway.Split("."c)
            mxTextBxIPDefault1.Text = strGatewayParts(0)
            mxTextBxIPDefault2.Text = strGatewayParts(1)
            mxTextBxIPDefault3.Text = strGatewayParts(2)
            mxTextBxIPDefault4.Text = strGatewayParts(3)

            ipParse = Nothing
            ' Same reset again, applied to the shared subnet mask variable.
            If Net.IPAddress.TryParse(strTCPIPSubnetMask, ipParse) = True Then
            Else
                strTCPIPSubnetMask = "0.0.0.0"
            End If
            Dim strSubnetMaskParts() As String = strTCPIPSubnetMask.Split("."c)
            mxTextBxMask1.Text = strSubnetMaskParts(0)
            mxTextBxMask2.Text = strSubnetMaskParts(1)
            mxTextBxMask3.Text = strSubnetMaskParts(2)
            mxTextBxMask4.Text = strSubnetMaskParts(3)
            mxTextBxPortNumber.Text = intTCPIPHostPortAddress1.ToString

            ' Mode 1 selects DHCP. Any other value, not only 0, falls back to Fixed.
            If intTCPIPAddressMode = 1 Then
                cboTCPIPAddressMode.SelectedIndex = 1
            Else
                cboTCPIPAddressMode.SelectedIndex = 0
            End If
            ' Re-enables the Set button, which the Catch below disables when an earlier read
            ' failed.
            btnSetEthernetValues.Enabled = True

            If booTCPIPWatchdogEnabledState = True Then
                ' The enum value is used directly as the list index, relying on the
                ' Enabled/Disabled item order set in Load.
                cboTCPIPWatchdog.SelectedIndex = LaserWatchdogStatus.Enabled
            Else
                cboTCPIPWatchdog.SelectedIndex = LaserWatchdogStatus.Disabled
            End If
            nudTCPIPWatchdogTimeoutPeriod.Value = byTCPIPWatchdogTimeoutPeriod

            ' The watchdog controls are visible only when clsLaserSpec reports that the laser
            ' supports communications watchdogs. Their values are still loaded either way.
            labTCPIPWatchdog.Visible = clsLaserSpec.booCommunicationsWatchdogsSupported
            cboTCPIPWatchdog.Visible = clsLaserSpec.booCommunicationsWatchdogsSupported
            labTCPIPWatchdogTimeoutPeriod.Visible = clsLaserSpec.booCommunicationsWatchdogsSupported
            nudTCPIPWatchdogTimeoutPeriod.Visible = clsLaserSpec.booCommunicationsWatchdogsSupported

            If booRS232WatchdogEnabledState = True Then
                cboRS232Watchdog.SelectedIndex = LaserWatchdogStatus.Enabled
            Else
                cboRS232Watchdog.SelectedIndex = LaserWatchdogStatus.Disabled
            End If
            nudRS232WatchdogTimeoutPeriod.Value = byRS232WatchdogTimeoutPeriod

            labRS232Watchdog.Visible = clsLaserSpec.booCommunicationsWatchdogsSupported
            cboRS232Watchdog.Visible = clsLaserSpec.booCommunicationsWatchdogsSupported
            labRS232WatchdogTimeoutPeriod.Visible = clsLaserSpec.booCommunicationsWatchdogsSupported
            nudRS232WatchdogTimeoutPeriod.Visible = clsLaserSpec.booCommunicationsWatchdogsSupported
        Catch
            btnSetEthernetValues.Enabled = False                                        ' Set Ethernet Settings button disabled in case reading the configuration fails
        End Try
    End Sub

    ''' <summary>
    ''' Nothing is saved here, because watchdog and Ethernet changes are sent as they are made. This
    ''' closes both the serial and Ethernet links through frmStart's connection object and clears
    ''' its selected-laser label before closing.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        frmStart.LaserServerConnection.SerialConnection.CloseSerialConnection()                        ' frmCommunicationsSettings - Close Serial Connection
        frmStart.LaserServerConnection.SerialConnection.CloseEthernetConnection()
        frmStart.lblLaserSelected.Text = ""
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each change hides both panels and then shows the one for the new index. Index 0 is TCP/IP
    ''' and 1 is serial; any other index, such as -1, leaves both hidden.
    ''' </summary>
    Private Sub cboLaserConnectionMethod_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboLaserConnectionMethod.SelectedIndexChanged
        HideAllPanels()

        Select Case cboLaserConnectionMethod.SelectedIndex
            Case 0
                panTCPIPSettings.Visible = True
            Case 1
                panSerialPortSettings.Visible = True
        End Select
    End Sub

    Private Sub HideAllPanels()
        panSerialPortSettings.Visible = False
        panTCPIPSettings.Visible = False
    End Sub

    ''' <summary>
    ''' Moves focus to the next address box once a box holds three characters, not counting prompt
    ''' characters. For example, typing "192" in box 1 moves focus to box 2. The fourth box keeps
    ''' focus.
    ''' </summary>
    Private Sub mxTextBxIPAddress1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxTextBxIPAddress1.TextChanged, mxTextBxIPAddress2.TextChanged, mxTextBxIPAddress3.TextChanged, mxTextBxIPAddress4.TextChanged
        Dim mx As New MaskedTextBox
        mx = DirectCast(sender, MaskedTextBox)
        ' Mono's Text still holds the prompt characters while TextChanged runs, so they are trimmed.
        If mx.Text.TrimEnd(mx.PromptChar).Length > 0 Then
            If mx.Text.TrimEnd(mx.PromptChar).Length = 3 Then
                ' The target box is chosen from the last character of the sender's name, so this
                ' depends on the names ending in 1–4.
                Select Case mx.Name.Substring(mx.Name.Length - 1, 1)
                    Case "1"
                        Me.mxTextBxIPAddress2.Focus()
                    Case "2"
                        Me.mxTextBxIPAddress3.Focus()
                    Case "3"
                        Me.mxTextBxIPAddress4.Focus()
                    Case "4"
                    Case Else
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same auto-advance as for the address boxes, applied to the four subnet mask boxes.
    ''' </summary>
    Private Sub mxTextBxMask1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mxTextBxMask1.TextChanged, mxTextBxMask2.TextChanged, mxTextBxMask3.TextChanged, mxTextBxMask4.TextChanged
        Dim mx As New MaskedTextBox
        mx = DirectCast(sender, MaskedTextBox)
        ' Mono's Text still holds the prompt characters while TextChanged runs, so they are trimmed.
        If mx.Text.TrimEnd(mx.PromptChar).Length > 0 Then
            If mx.Text.TrimEnd(mx.PromptChar).Length = 3 Then
                Select Case mx.Name.Substring(mx.Name.Length - 1, 1)
                    Case "1"
                        Me.mxTextBxMask2.Focus()
                    Case "2"
                        Me.mxTextBxMask3.Focus()
                    Case "3"
                        Me.mxTextBxMask4.Focus()
                    Case "4"
                    Case Else
                End Select
            End If
        End If
    End Sub

    Private Sub btnSetEthernetValues_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetEthernetValues.Click
        ' Each dotted string is built from the four boxes of its group, in order.
        Dim strIPAddress As String = mxTextBxIPAddress1.Text + "." + mxTextBxIPAddress2.Text + "." + mxTextBxIPAddress3.Text + "." + mxTextBxIPAddress4.Text
        Dim strSubnetMask As String = mxTextBxMask1.Text + "." + mxTextBxMask2.Text + "." + mxTextBxMask3.Text + "." + mxTextBxMask4.Text
        Dim strDefaultGateway As String = mxTextBxIPDefault1.Text + "." + mxTextBxIPDefault2.Text + "." + mxTextBxIPDefault3.Text + "." + mxTextBxIPDefault4.Text
        Dim ipParse As System.Net.IPAddress = Nothing

        ' The address, mask and gateway are checked in that order. The first one TryParse rejects
        ' is shown in a message, and the fields are reloaded from the laser, discarding every
        ' edit. Nothing is sent in that case.
        If Net.IPAddress.TryParse(strIPAddress, ipParse) = False Then
            MessageBox.Show(My.Resources.FiberViewResource.rs_frmLaserConnection_Incorrect_address_format_has_been_entered_ + strIPAddress, My.Resources.FiberViewResource.rs_frmLaserConnection_Wrong_Address_Format, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DisplayVariableCommunicationsParameters()
            Exit Sub
        End If

        ipParse = Nothing
        If Net.IPAddress.TryParse(strSubnetMask, ipParse) = False Then
            MessageBox.Show(My.Resources.FiberViewResource.rs_frmLaserConnection_Incorrect_address_format_has_been_entered_ + strSubnetMask, My.Resources.FiberViewResource.rs_frmLaserConnection_Wrong_Address_Format, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DisplayVariableCommunicationsParameters()
            Exit Sub
        End If

        ipParse = Nothing
        If Net.IPAddress.TryParse(strDefaultGateway, ipParse) = False Then
            MessageBox.Show(My.Resources.FiberViewResource.rs_frmLaserConnection_Incorrect_address_format_has_been_entered_ + strDefaultGateway, My.Resources.FiberViewResource.rs_frmLaserConnection_Wrong_Address_Format, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DisplayVariableCommunicationsParameters()
            Exit Sub
        End If

        ' The panel is disabled and the timer started before the command is sent, so the values
        ' cannot be edited again until the timer's tick re-enables them and closes the form.
        panTCPIPSettings.Enabled = False
        tmrSetEthernetConfig.Enabled = True

        ' Fixed (index 0) stores mode 0 and DHCP stores mode 1 in the shared variable, which also
        ' goes into the command.
        If cboTCPIPAddressMode.SelectedIndex = 0 Then
            intTCPIPAddressMode = 0
        Else
            intTCPIPAddressMode = 1
        End If

        frmStart.ExecuteSingleCommunicationsTask("SetEthernetConfiguration," + Format(intTCPIPAddressMode) + "," + strIPAddress + "," + strSubnetMask + "," + strDefaultGateway + "," + Format(Val(mxTextBxPortNumber.Text)))
        frmStart.setLaserSelectedVisible(False)
    End Sub

    ''' <summary>
    ''' Stopping the timer first makes the tick run once per click. Over a serial connection
    ''' frmStart's server connection is broken, then the panel is re-enabled and the form closes.
    ''' </summary>
    Private Sub tmrSetEthernetConfig_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSetEthernetConfig.Tick
        tmrSetEthernetConfig.Stop() 'to be enabled when the "Set Ethernet" button is clicked.

        If typeOfLaserCommunication = TypeOfLaserConnection.Serial Then
            frmStart.BreakServerCommunicationsConnection()
        End If

        panTCPIPSettings.Enabled = True

        Close()
    End Sub

    Private Sub frmCommunicationsSettings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()    'The form is disposed here however it is closed, by "OK", "Cancel" or the title bar.
    End Sub

    ''' <summary>
    ''' After loading, each watchdog state or timeout change on either interface is sent to the
    ''' laser immediately.
    ''' </summary>
    Private Sub cboRS232Watchdog_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboRS232Watchdog.SelectedIndexChanged
        If booFormLoaded = True Then
            SetNewCommunicationsWatchdogSettings(FLCONST2.LaserConstants.SerialInterfaceChannel.RS232)
        End If
    End Sub

    Private Sub nudRS232WatchdogTimeoutPeriod_ValueChanged(sender As Object, e As EventArgs) Handles nudRS232WatchdogTimeoutPeriod.ValueChanged
        If booFormLoaded = True Then
            SetNewCommunicationsWatchdogSettings(FLCONST2.LaserConstants.SerialInterfaceChannel.RS232)
        End If
    End Sub

    Private Sub cboTCPIPWatchdog_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTCPIPWatchdog.SelectedIndexChanged
        If booFormLoaded = True Then
            SetNewCommunicationsWatchdogSettings(FLCONST2.LaserConstants.SerialInterfaceChannel.Ethernet)
        End If
    End Sub

    Private Sub nudTCPIPWatchdogTimeoutPeriod_ValueChanged(sender As Object, e As EventArgs) Handles nudTCPIPWatchdogTimeoutPeriod.ValueChanged
        If booFormLoaded = True Then
            SetNewCommunicationsWatchdogSettings(FLCONST2.LaserConstants.SerialInterfaceChannel.Ethernet)
        End If
    End Sub

    ''' <summary>
    ''' Copies the timeout and enabled state for the given channel into the shared variables, then
    ''' sends "SetInterfaceConfiguration,channel,1,enabled,timeout". The channel and enabled fields
    ''' are the formatted SerialInterfaceChannel and FeatureStatus values. For example, an RS232
    ''' watchdog enabled with a timeout of 5 ends in ",1,&lt;FeatureEnable&gt;,5".
    ''' </summary>
    Private Sub SetNewCommunicationsWatchdogSettings(ByVal byChannel As FLCONST2.LaserConstants.SerialInterfaceChannel)
        Dim strWatchdogEnabled As String

        Select Case byChannel
            Case SerialInterfaceChannel.RS232
                ' CByte cannot overflow here, because the control's range is fixed at 1–30 in
                ' Load.
                byRS232WatchdogTimeoutPeriod = CByte(nudRS232WatchdogTimeoutPeriod.Value)
                If cboRS232Watchdog.SelectedIndex = LaserWatchdogStatus.Enabled Then
                    booRS232WatchdogEnabledState = True
                    strWatchdogEnabled = Format(FeatureStatus.FeatureEnable)
                Else
                    booRS232WatchdogEnabledState = False
                    strWatchdogEnabled = Format(FeatureStatus.FeatureDisable)
                End If
                frmStart.ExecuteSingleCommunicationsTask("SetInterfaceConfiguration," + Format(byChannel) + ",1," + strWatchdogEnabled + "," + Format(nudRS232WatchdogTimeoutPeriod.Value))

            Case SerialInterfaceChannel.Ethernet
                ' Same conversion and range as for the RS232 timeout.
                byTCPIPWatchdogTimeoutPeriod = CByte(nudTCPIPWatchdogTimeoutPeriod.Value)
                If cboTCPIPWatchdog.SelectedIndex = LaserWatchdogStatus.Enabled Then
                    booTCPIPWatchdogEnabledState = True
                    strWatchdogEnabled = Format(FeatureStatus.FeatureEnable)
                Else
                    booTCPIPWatchdogEnabledState = False
                    strWatchdogEnabled = Format(FeatureStatus.FeatureDisable)
                End If
                frmStart.ExecuteSingleCommunicationsTask("SetInterfaceConfiguration," + Format(byChannel) + ",1," + strWatchdogEnabled + "," + Format(nudTCPIPWatchdogTimeoutPeriod.Value))

        End Select
    End Sub

    ''' <summary>
    ''' Stops the timer so a pending tick cannot call Close again once the form is already closing
    ''' by another route.
    ''' </summary>
    Private Sub frmCommunicationsSettings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        tmrSetEthernetConfig.Enabled = False
    End Sub
End Class
