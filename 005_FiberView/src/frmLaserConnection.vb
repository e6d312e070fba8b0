' Shows a laser's connection settings and sends edits to the watchdog and TCP/IP addressing back
' to the laser through command strings handed to frmStart. ReadConnectionConfig asks the laser for
' its interface and Ethernet configuration, disables the settings tabs and starts UpdateTimer. The
' timer fires once, re-enables the tabs and calls DisplayVariableCommunicationsParameters, which
' copies the shared configuration variables into the controls. Edits reach the laser only while
' booFormLoaded is True: watchdog edits go through SetNewCommunicationsWatchdogSettings, and
' address edits are checked and then sent by SetNewTCPIPInterfaceAddressing. A rejected address
' either redisplays the stored values or reads the configuration again.
Imports FiberViewClassLib
Imports System.Net
Public Class frmLaserConnection

#Region "Form Variables Declarations"

    Dim BrandString As New clsBrandingStrings
    ''' <summary>
    ''' Guards every edit handler, so that setting controls in code during load and display sends
    ''' nothing to the laser. It becomes True only at the end of a
    ''' DisplayVariableCommunicationsParameters pass that throws nothing; each pass sets it back to
    ''' False while it fills the controls.
    ''' </summary>
    Dim booFormLoaded As Boolean = False
    ''' <summary>
    ''' Set by the three Change* methods as soon as an entered address differs from the stored one,
    ''' even when the format check then fails. Nothing in this class clears it, so once set, every
    ''' close of this form instance shows the loss-of-comms warning.
    ''' </summary>
    Dim iPConfigChanged As Boolean = False

#End Region

#Region "Language String Procedures"

    ''' <summary>
    ''' Copies the localised resource strings into captions, labels and tab titles; Load calls it
    ''' right after ReadConnectionConfig.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()

        Me.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_frmLaserConnection_T
        Me.labConnection.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labConnection_T
        Me.labStatus.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labStatus_T
        btnClose.Text = My.Resources.FiberViewResource.rs_Close

        'TCP/IP Comms Config.

        labTCPIPWatchdogTimeoutPeriod.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labTCPIPWatchdogTimeoutPeriod_T
        labTCPIPWatchdog.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labTCPIPWatchdog_T
        labTCPIPDefaultGateway.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labTCPIPDefaultGateway_T
        labTCPIPSubnetMask.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labTCPIPSubnetMask_T
        labTCPIPFixedAddress.Text = My.Resources.FiberViewResource.rs_IP_Address
        labTCPIPAddressMode.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labTCPIPAddressMode_T

        'RS232 Comms Config.

        labConnectionMethod.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labConnectionMethod_T
        labLaserIdentification.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labLaserIdentification_T
        labLaserIdentificationSeparator.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labLaserIdentificationSeparator_T
        labRS232WatchdogTimeoutPeriod.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labRS232WatchdogTimeoutPeriod_T
        labRS232Watchdog.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labRS232Watchdog_T
        labBaudRate.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labBaudRate_T
        labSerialPortNumber.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labSerialPortNumber_T
        labLaserNetworkIDNumber.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labLaserNetworkIDNumber_T
        labSettings.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_labSettings_T

        tabCommsSettings_RS232.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_tabCommsSettings_RS232_T
        tabCommsSettings_TCPIP.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_tabCommsSettings_TCPIP_T

    End Sub

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Stops the timer first so that a pending tick cannot refill the controls of a form that is
    ''' closing.
    ''' </summary>
    Private Sub frmLaserConnection_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        UpdateTimer.Stop()

        If iPConfigChanged = True Then
            System.Windows.Forms.MessageBox.Show(My.Resources.FiberViewResource.rs_LossofCommsWarningIpConfigChanged, My.Resources.FiberViewResource.rs_LossOfCommsWarningIpConfigChangedTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' ReadConnectionConfig runs first, so the read requests are issued and the timer is running
    ''' before the combo boxes get their items.
    ''' </summary>
    Private Sub frmLaserConnection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ReadConnectionConfig()
        WriteLanguageStringsAuto()

        Me.Height = 459
        Me.Width = 250

        'Alter look & feel of form based on Laser Communications Type

        cboTCPIPAddressMode.DropDownStyle = ComboBoxStyle.DropDownList
        cboTCPIPWatchdog.DropDownStyle = ComboBoxStyle.DropDownList
        ' Items are inserted in Enabled, Disabled order, and LaserWatchdogStatus values are used
        ' as indexes into this list here, in DisplayVariableCommunicationsParameters and in
        ' SetNewCommunicationsWatchdogSettings, so the insertion order has to agree with those
        ' enum values.
        cboTCPIPWatchdog.Items.Insert(0, My.Resources.FiberViewResource.rs_frmLaserConnection_Enabled)
        cboTCPIPWatchdog.Items.Insert(1, My.Resources.FiberViewResource.rs_frmLaserConnection_Disabled)
        ' booFormLoaded is still False, so the SelectedIndexChanged this raises sends nothing.
        cboTCPIPWatchdog.SelectedIndex = LaserWatchdogStatus.Enabled

        'Populate Watchdog settings with valid values...

        nudTCPIPWatchdogTimeoutPeriod.Minimum = 1
        ' Limits the watchdog timeout to 1 to 30; DisplayVariableCommunicationsParameters skips
        ' any laser value outside this range.
        nudTCPIPWatchdogTimeoutPeriod.Maximum = 30

        cboTCPIPAddressMode.Items.Insert(0, My.Resources.FiberViewResource.rs_frmLaserConnection_Fixed)
        cboTCPIPAddressMode.Items.Insert(1, My.Resources.FiberViewResource.rs_frmLaserConnection_DHCP)
        ' Index 0 is the fixed-address mode and index 1 is DHCP. Setting the index raises
        ' cboTCPIPAddressMode_SelectedIndexChanged, which fills the address box from
        ' strTCPIPFixedModeAddress but sends nothing yet.
        cboTCPIPAddressMode.SelectedIndex = 0

        tabCommsSettings.SelectTab(0)

        ' No index is chosen for the RS232 watchdog here; the first display pass selects one from
        ' booRS232WatchdogEnabledState.
        cboRS232Watchdog.DropDownStyle = ComboBoxStyle.DropDownList
        cboRS232Watchdog.Items.Insert(0, My.Resources.FiberViewResource.rs_frmLaserConnection_Enabled)
        cboRS232Watchdog.Items.Insert(1, My.Resources.FiberViewResource.rs_frmLaserConnection_Disabled)

        'Populate Watchdog settings with valid values...

        nudRS232WatchdogTimeoutPeriod.Minimum = 1
        nudRS232WatchdogTimeoutPeriod.Maximum = 30

        ' A serial connection shows its COM port and baud rate and opens the second tab; any other
        ' connection type keeps the first tab and shows both fields as not in use.
        If typeOfLaserCommunication = FLCONST2.LaserConstants.TypeOfLaserConnection.TypeSerial Then
            lblConnectionMethod.Text = My.Resources.FiberViewResource.rs_frmCommunicationsSettings_Serial_Port
            lblSerialPort.Text = "COM" + bytLaserCommPort.ToString
            lblBaudRate.Text = lonBaudRate.ToString
            tabCommsSettings.SelectTab(1)
        Else
            lblConnectionMethod.Text = My.Resources.FiberViewResource.rs_frmCommunicationsSettings_TCP_IP
            lblSerialPort.Text = My.Resources.FiberViewResource.rs_NotInUse
            lblBaudRate.Text = My.Resources.FiberViewResource.rs_NotInUse
        End If

        ' When the Ethernet settings are read with single commands, the status caption and value
        ' are hidden.
        If ReadLaserEthernetSettings = True Then
            labStatus.Visible = False
            labStatusVal.Visible = False
        End If

        ' A message rate of zero is shown as no comms. The timer tick sets this text again and
        ' also colours it.
        If douSerialMessageRate = 0 Then
            labStatusVal.Text = My.Resources.FiberViewResource.rs_NoComms
        Else
            labStatusVal.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_Communicating
        End If

        UpdateTimer.Start()

    End Sub

#End Region

#Region "Form Read & Write Configuration Data"

    ''' <summary>
    ''' Disables the settings tabs so no edit can be made until UpdateTimer_Tick re-enables them.
    ''' Requests are built as comma-separated strings: the command name, the channel number and then
    ''' "1". When ReadLaserEthernetSettings is False they go to frmStart.AddSchedulerTask; otherwise
    ''' each is run at once through ExecuteSingleCommunicationsTask. The Ethernet watchdog is read
    ''' only when both watchdogs and TCP/IP are supported, the RS232 watchdog only when watchdogs
    ''' are supported, and the Ethernet configuration every time.
    ''' </summary>
    Private Sub ReadConnectionConfig()

        tabCommsSettings.Enabled = False

        If ReadLaserEthernetSettings = False Then
            If clsLaserSpec.booCommunicationsWatchdogsSupported = True And clsLaserSpec.booTCPIPSupported = True Then
                frmStart.AddSchedulerTask("ReadInterfaceConfiguration," + Format(FLCONST2.LaserConstants.SerialInterfaceChannel.Ethernet1, "") + "," + "1")
            End If
            If clsLaserSpec.booCommunicationsWatchdogsSupported = True Then
                frmStart.AddSchedulerTask("ReadInterfaceConfiguration," + Format(FLCONST2.LaserConstants.SerialInterfaceChannel.RS232, "") + "," + "1")
            End If
            frmStart.AddSchedulerTask("ReadEthernetConfiguration")
        Else
            If clsLaserSpec.booCommunicationsWatchdogsSupported = True And clsLaserSpec.booTCPIPSupported = True Then
                frmStart.ExecuteSingleCommunicationsTask("ReadInterfaceConfiguration," + Format(FLCONST2.LaserConstants.SerialInterfaceChannel.Ethernet1, "") + "," + "1")
            End If
            If clsLaserSpec.booCommunicationsWatchdogsSupported = True Then
                frmStart.ExecuteSingleCommunicationsTask("ReadInterfaceConfiguration," + Format(FLCONST2.LaserConstants.SerialInterfaceChannel.RS232, "") + "," + "1")
            End If
            frmStart.ExecuteSingleCommunicationsTask("ReadEthernetConfiguration")
        End If

        ' The timer interval is the delay between asking for the configuration and showing it.
        UpdateTimer.Start()

    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which stops the timer and may show the IP change warning.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Both RS232 controls send the full watchdog state of their channel, so a change to either
    ''' control also resends the other's value.
    ''' </summary>
    Private Sub cboRS232Watchdog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRS232Watchdog.SelectedIndexChanged

        If booFormLoaded = True Then
            SetNewCommunicationsWatchdogSettings(FLCONST2.LaserConstants.SerialInterfaceChannel.RS232)
        End If

    End Sub

    Private Sub nudRS232WatchdogTimeoutPeriod_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRS232WatchdogTimeoutPeriod.ValueChanged

        If booFormLoaded = True Then
            SetNewCommunicationsWatchdogSettings(FLCONST2.LaserConstants.SerialInterfaceChannel.RS232)
        End If

    End Sub

    ''' <summary>
    ''' Every change of mode resets the address box to the stored address, which throws away an
    ''' unsent edit in it. DHCP (index 1) greys the box out. After load, the new mode is sent
    ''' together with the current contents of all three address boxes.
    ''' </summary>
    Private Sub cboTCPIPAddressMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTCPIPAddressMode.SelectedIndexChanged

        txtTCPIPFixedAddressVal.Text = strTCPIPFixedModeAddress
        If cboTCPIPAddressMode.SelectedIndex = 1 Then
            txtTCPIPFixedAddressVal.Enabled = False
        Else
            txtTCPIPFixedAddressVal.Enabled = True
        End If
        If booFormLoaded = True Then
            SetNewTCPIPInterfaceAddressing()
        End If

    End Sub

    ''' <summary>
    ''' Address edits take effect when focus leaves the box, not on each keystroke.
    ''' </summary>
    Private Sub txtTCPIPFixedAddressVal_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTCPIPFixedAddressVal.LostFocus

        If booFormLoaded = True Then
            ChangeTCPIPFixedAddress(txtTCPIPFixedAddressVal.Text)
        End If

    End Sub

    Private Sub txtTCPIPSubnetMaskVal_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTCPIPSubnetMaskVal.LostFocus

        If booFormLoaded = True Then
            ChangeTCPIPSubnetMask(txtTCPIPSubnetMaskVal.Text)
        End If


    End Sub

    Private Sub txtTCPIPDefaultGatewayVal_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTCPIPDefaultGatewayVal.LostFocus

        If booFormLoaded = True Then
            ChangeTCPIPDefaultGateway(txtTCPIPDefaultGatewayVal.Text)
        End If


    End Sub

    ''' <summary>
    ''' Same gating as the RS232 handlers, for the Ethernet channel.
    ''' </summary>
    Private Sub cboTCPIPWatchdog_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTCPIPWatchdog.SelectedIndexChanged

        If booFormLoaded = True Then
            SetNewCommunicationsWatchdogSettings(FLCONST2.LaserConstants.SerialInterfaceChannel.Ethernet1)
        End If

    End Sub

    Private Sub nudTCPIPWatchdogTimeoutPeriod_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudTCPIPWatchdogTimeoutPeriod.ValueChanged

        If booFormLoaded = True Then
            SetNewCommunicationsWatchdogSettings(FLCONST2.LaserConstants.SerialInterfaceChannel.Ethernet1)
        End If

    End Sub

    ''' <summary>
    ''' Runs from the timer tick, and also after an invalid address entry to put the stored values
    ''' back into the controls. It first asks frmStart for the communications configuration status
    ''' report and only then clears booFormLoaded.
    ''' </summary>
    Private Sub DisplayVariableCommunicationsParameters()

        frmStart.ReadCommunicationsConfigurationStatusReport()
        booFormLoaded = False

        Try
            If douSerialMessageRate = 0 Then
                labStatusVal.Text = My.Resources.FiberViewResource.rs_NoComms
                labStatusVal.ForeColor = Color.Red
            Else
                labStatusVal.Text = My.Resources.FiberViewResource.rs_frmLaserConnection_Communicating
                labStatusVal.ForeColor = SystemColors.Highlight
            End If

            ' booFormLoaded is False here, so the change handlers these assignments fire send
            ' nothing back to the laser.
            If booTCPIPWatchdogEnabledState = True Then
                cboTCPIPWatchdog.SelectedIndex = LaserWatchdogStatus.Enabled
            Else
                cboTCPIPWatchdog.SelectedIndex = LaserWatchdogStatus.Disabled
            End If

            ' Values outside the control's 1 to 30 range would make the NumericUpDown.Value setter
            ' throw; for example a stored 0 or 45 is skipped and the control keeps its previous
            ' value.
            If CType(byTCPIPWatchdogTimeoutPeriod, Decimal) >= nudTCPIPWatchdogTimeoutPeriod.Minimum And CType(byTCPIPWatchdogTimeoutPeriod, Decimal) <= nudTCPIPWatchdogTimeoutPeriod.Maximum Then
                nudTCPIPWatchdogTimeoutPeriod.Value = CType(byTCPIPWatchdogTimeoutPeriod, Decimal)
            End If

            ' The watchdog controls are shown only when the laser spec says watchdogs are
            ' supported.
            labTCPIPWatchdog.Visible() = clsLaserSpec.booCommunicationsWatchdogsSupported
            cboTCPIPWatchdog.Visible() = clsLaserSpec.booCommunicationsWatchdogsSupported
            labTCPIPWatchdogTimeoutPeriod.Visible() = clsLaserSpec.booCommunicationsWatchdogsSupported
            nudTCPIPWatchdogTimeoutPeriod.Visible() = clsLaserSpec.booCommunicationsWatchdogsSupported

            txtTCPIPFixedAddressVal.Text = If(Net.IPAddress.TryParse(strTCPIPFixedModeAddress, Nothing), strTCPIPFixedModeAddress, "0.0.0.0")
            txtTCPIPSubnetMaskVal.Text = If(Net.IPAddress.TryParse(strTCPIPSubnetMask, Nothing), strTCPIPSubnetMask, "0.0.0.0")
            txtTCPIPDefaultGatewayVal.Text = If(Net.IPAddress.TryParse(strTCPIPDefaultGateway, Nothing), strTCPIPDefaultGateway, "0.0.0.0")

            ' Mode 1 selects DHCP and any other value selects fixed addressing. If this assignment
            ' actually changes the index, the change handler copies strTCPIPFixedModeAddress into
            ' the address box as it stands, without the TryParse check above.
            If intTCPIPAddressMode = 1 Then
                cboTCPIPAddressMode.SelectedIndex = 1
                txtTCPIPFixedAddressVal.Enabled = False
            Else
                cboTCPIPAddressMode.SelectedIndex = 0
                txtTCPIPFixedAddressVal.Enabled = True
            End If

            If booRS232WatchdogEnabledState = True Then
                cboRS232Watchdog.SelectedIndex = LaserWatchdogStatus.Enabled
            Else
                cboRS232Watchdog.SelectedIndex = LaserWatchdogStatus.Disabled
            End If

            If CType(byRS232WatchdogTimeoutPeriod, Decimal) >= nudRS232WatchdogTimeoutPeriod.Minimum And CType(byRS232WatchdogTimeoutPeriod, Decimal) <= nudRS232WatchdogTimeoutPeriod.Maximum Then
                nudRS232WatchdogTimeoutPeriod.Value = CType(byRS232WatchdogTimeoutPeriod, Decimal)
            End If

            labRS232Watchdog.Visible() = clsLaserSpec.booCommunicationsWatchdogsSupported
            cboRS232Watchdog.Visible() = clsLaserSpec.booCommunicationsWatchdogsSupported
            labRS232WatchdogTimeoutPeriod.Visible() = clsLaserSpec.booCommunicationsWatchdogsSupported
            nudRS232WatchdogTimeoutPeriod.Visible() = clsLaserSpec.booCommunicationsWatchdogsSupported

            booFormLoaded = True

        Catch ex As Exception

        End Try

    End Sub


#End Region

#Region "Form Control Variable Value Change Procedures"

    ''' <summary>
    ''' Text equal to the stored address does nothing, so tabbing through the box sends nothing.
    ''' Valid new text sends all three boxes. Invalid text first redisplays the stored values, which
    ''' overwrites the bad entry, and then shows the rejected text in the message.
    ''' </summary>
    Private Sub ChangeTCPIPFixedAddress(ByVal strAddress As String)
        If strTCPIPFixedModeAddress <> strAddress Then
            iPConfigChanged = True
            If ValidIPv4AddressFormat(strAddress) = True Then
                SetNewTCPIPInterfaceAddressing()
            Else
                DisplayVariableCommunicationsParameters()
                System.Windows.Forms.MessageBox.Show(My.Resources.FiberViewResource.rs_frmLaserConnection_Incorrect_address_format_has_been_entered_ + strAddress, My.Resources.FiberViewResource.rs_frmLaserConnection_Wrong_Address_Format, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Follows the same compare, flag, validate and send-or-restore steps as
    ''' ChangeTCPIPFixedAddress, here for the subnet mask.
    ''' </summary>
    Private Sub ChangeTCPIPSubnetMask(ByVal strAddress As String)
        If strTCPIPSubnetMask <> strAddress Then
            iPConfigChanged = True
            If ValidIPv4AddressFormat(strAddress) = True Then
                SetNewTCPIPInterfaceAddressing()
            Else
                DisplayVariableCommunicationsParameters()
                System.Windows.Forms.MessageBox.Show(My.Resources.FiberViewResource.rs_frmLaserConnection_Incorrect_IP_Subnet_Mask_format_has_been_entered_ + strAddress, My.Resources.FiberViewResource.rs_frmLaserConnection_Wrong_Address_Format, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps again, here for the default gateway.
    ''' </summary>
    Private Sub ChangeTCPIPDefaultGateway(ByVal strAddress As String)
        If strTCPIPDefaultGateway <> strAddress Then
            iPConfigChanged = True
            If ValidIPv4AddressFormat(strAddress) = True Then
                SetNewTCPIPInterfaceAddressing()
            Else
                DisplayVariableCommunicationsParameters()
                System.Windows.Forms.MessageBox.Show(My.Resources.FiberViewResource.rs_frmLaserConnection_Incorrect_IP_Default_Gateway_format_has_been_entered_ + strAddress, My.Resources.FiberViewResource.rs_frmLaserConnection_Wrong_Address_Format, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves the timeout as a Byte (1 to 30 always fits) and the enabled state in the shared
    ''' variables, then sends
    ''' "SetInterfaceConfiguration,&lt;channel&gt;,1,&lt;status&gt;,&lt;timeout&gt;". For example,
    ''' RS232 enabled with 10 seconds sends the RS232 channel, 1, the wEnabled status and 10. A
    ''' channel other than RS232 and Ethernet1 only moves focus.
    ''' </summary>
    Private Sub SetNewCommunicationsWatchdogSettings(ByVal byChannel As FLCONST2.LaserConstants.SerialInterfaceChannel)

        Select Case byChannel
            Case FLCONST2.LaserConstants.SerialInterfaceChannel.RS232
                byRS232WatchdogTimeoutPeriod = Convert.ToByte(nudRS232WatchdogTimeoutPeriod.Value)
                If cboRS232Watchdog.SelectedIndex = LaserWatchdogStatus.Enabled Then
                    booRS232WatchdogEnabledState = True
                    frmStart.ExecuteSingleCommunicationsTask("SetInterfaceConfiguration," + Format(byChannel, "") + "," + "1" + "," + Format(FLCONST2.LaserConstants.FeatureStatus.wEnabled, "") + "," + Format(nudRS232WatchdogTimeoutPeriod.Value, ""))
                Else
                    booRS232WatchdogEnabledState = False
                    frmStart.ExecuteSingleCommunicationsTask("SetInterfaceConfiguration," + Format(byChannel, "") + "," + "1" + "," + Format(FLCONST2.LaserConstants.FeatureStatus.wDisabled, "") + "," + Format(nudRS232WatchdogTimeoutPeriod.Value, ""))
                End If
            Case FLCONST2.LaserConstants.SerialInterfaceChannel.Ethernet1
                byTCPIPWatchdogTimeoutPeriod = Convert.ToByte(nudTCPIPWatchdogTimeoutPeriod.Value)
                If cboTCPIPWatchdog.SelectedIndex = LaserWatchdogStatus.Enabled Then
                    booTCPIPWatchdogEnabledState = True
                    frmStart.ExecuteSingleCommunicationsTask("SetInterfaceConfiguration," + Format(byChannel, "") + "," + "1" + "," + Format(FLCONST2.LaserConstants.FeatureStatus.wEnabled, "") + "," + Format(nudTCPIPWatchdogTimeoutPeriod.Value, ""))
                Else
                    booTCPIPWatchdogEnabledState = False
                    frmStart.ExecuteSingleCommunicationsTask("SetInterfaceConfiguration," + Format(byChannel, "") + "," + "1" + "," + Format(FLCONST2.LaserConstants.FeatureStatus.wDisabled, "") + "," + Format(nudTCPIPWatchdogTimeoutPeriod.Value, ""))
                End If
        End Select

        ' Moves focus off the combo box or numeric box that was just edited.
        btnClose.Focus()

    End Sub

    ''' <summary>
    ''' Reads all three text boxes rather than the stored strings, so a single edit resends the
    ''' whole addressing. If any box fails IPAddress.TryParse, the method shows a message, calls
    ''' ReadConnectionConfig and sends nothing; that disables the tabs until the next tick
    ''' redisplays the laser's values. The mode-change path reaches here with only these TryParse
    ''' checks, while the Change* methods also apply ValidIPv4AddressFormat first.
    ''' </summary>
    Private Sub SetNewTCPIPInterfaceAddressing()

        Dim strIPMode As String = txtTCPIPFixedAddressVal.Text
        Dim strNetMask As String = txtTCPIPSubnetMaskVal.Text
        Dim strDefaultGW As String = txtTCPIPDefaultGatewayVal.Text

        Dim iPa As IPAddress = Nothing

        If IPAddress.TryParse(strIPMode, iPa) Then
        Else
            MessageBox.Show(My.Resources.FiberViewResource.rs_frmLaserConnection_Incorrect_address_format_has_been_entered_ & strIPMode, My.Resources.FiberViewResource.rs_frmLaserConnection_Wrong_Address_Format, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ReadConnectionConfig()
            Exit Sub
        End If

        If IPAddress.TryParse(strNetMask, iPa) Then
        Else
            MessageBox.Show(My.Resources.FiberViewResource.rs_frmLaserConnection_Incorrect_address_format_has_been_entered_ & strNetMask, My.Resources.FiberViewResource.rs_frmLaserConnection_Wrong_Address_Format, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ReadConnectionConfig()
            Exit Sub
        End If

        If IPAddress.TryParse(strDefaultGW, iPa) Then
        Else
            MessageBox.Show(My.Resources.FiberViewResource.rs_frmLaserConnection_Incorrect_address_format_has_been_entered_ & strDefaultGW, My.Resources.FiberViewResource.rs_frmLaserConnection_Wrong_Address_Format, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ReadConnectionConfig()
            Exit Sub
        End If

        ' Uses the same mapping as the display (index 0 → 0, otherwise 1). The fixed address is
        ' sent even in DHCP mode, and the host port comes from intTCPIPHostPortAddress1 unchanged.
        intTCPIPAddressMode = If(cboTCPIPAddressMode.SelectedIndex = 0, 0, 1)
        frmStart.ExecuteSingleCommunicationsTask("SetEthernetConfiguration," + Format(intTCPIPAddressMode, "") + "," + strIPMode + "," + strNetMask + "," + strDefaultGW + "," + Format(intTCPIPHostPortAddress1, ""))
        btnClose.Focus()

    End Sub

    Private Function ValidIPv4AddressFormat(ByVal strAddress As String) As Boolean

        ValidIPv4AddressFormat = False

        Dim strNoDots As String = strAddress.Replace(".", "")
        Dim result As Long
        Dim iDotCount As Integer = 0
        Dim strDot As String = "."
        Dim booDotConsecutive As Boolean = False
        Dim booDotLast As Boolean = False
        Dim booDotFirst As Boolean = False
        Dim booCorrectNoOfDots As Boolean = False

        If Long.TryParse(strNoDots, result) Then
            ' Twelve characters allow at most four groups of three digits.
            If strNoDots.Length <= 12 Then
                For i = 0 To strAddress.Length - 1
                    If strAddress.Substring(i, 1) = strDot Then
                        iDotCount += 1
                        ' The last position is tested before the first, so a lone "." is flagged
                        ' as a trailing dot. Any flagged dot ends the scan, because the result is
                        ' already False.
                        If i = strAddress.Length - 1 Then
                            booDotLast = True
                            Exit For
                        ElseIf i = 0 Then
                            booDotFirst = True
                            Exit For
                        Else
                            If strAddress.Substring(i + 1, 1) = strDot Then
                                booDotConsecutive = True
                                Exit For
                            End If
                        End If
                    End If
                Next
                If booDotConsecutive = False And booDotLast = False And booDotFirst = False And iDotCount = 3 Then
                    booCorrectNoOfDots = True
                End If
                If booCorrectNoOfDots = True Then
                    ValidIPv4AddressFormat = True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Acts as a one-shot timer: it stops itself, re-enables the tabs that ReadConnectionConfig
    ''' disabled and refreshes every control from the shared variables.
    ''' </summary>
    Private Sub UpdateTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles UpdateTimer.Tick

        Me.UpdateTimer.Stop()

        'reset form data.
        tabCommsSettings.Enabled = True
        DisplayVariableCommunicationsParameters()

    End Sub

    ''' <summary>
    ''' Repeats the full read: the tabs are disabled and the display refreshes on the next tick.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ReadConnectionConfig()
    End Sub

#End Region

End Class
