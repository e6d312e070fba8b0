Imports PRIRIVIK
Imports FLCONST2
Imports System.Runtime.InteropServices
Imports LaserControlInterface
Imports FiberView.My.Resources

Partial Public Class frmStart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces both LaserServerConnection and LaserServerEvents with new instances and registers
    ''' the new events object with the new server. The debug mode is applied before RequestNotify,
    ''' as in frmStart_Load.
    ''' </summary>
    Public Sub RestartLaserServerConnection()

        'Connect to the laser server
        LaserServerConnection = New LaserServer

        'Turn serial port debug on or off
        If My.Settings("ShowDebug") = True Then
            LaserServerConnection.SerialConnection.EnableDebug(True)
        Else
            LaserServerConnection.SerialConnection.EnableDebug(False)
        End If

        'Set up the laser server events
        LaserServerEvents = New LaserEvent

        'Assign remote notify events in the laser server
        LaserServerConnection.RequestNotify(LaserServerEvents)

    End Sub

    ''' <summary>
    ''' Every start button is disabled first and only those for the selected tab are re-enabled. Any
    ''' tab change also clears a pending embedded download flag.
    ''' </summary>
    Private Sub LaserActivityTabItemSelected(ByVal sender As System.Windows.Controls.TabItem)
        btnCommsSettings.Enabled = False
        btnConnectToLaser.Enabled = False
        btnSimulation.Enabled = False
        btnStopLaserSearch.Enabled = False
        btnConfig.Enabled = False
        downloadEmbeddedCode = False

        ' Headers are compared with localised resource strings, while laserActivity is set to
        ' fixed text whatever the language.
        If sender.Header = FiberViewResource.rs_DownloadEmbeddedCatalogues Then

            laserActivity = "Download Embedded Catalogues"
            btnSearchForLasers.Enabled = True
            btnStopLaserSearch.Enabled = True
            btnConfig.Enabled = True
            ' Comms settings is only offered once the search has listed at least one laser.
            If listVwLasersFound.Items.Count > 0 Then
                btnCommsSettings.Enabled = True
            End If

        ElseIf sender.Header = FiberViewResource.rs_Bootloader Then

            ' In bootloader mode search is disabled as well, and the buttons disabled above stay
            ' disabled.
            laserActivity = "Bootloader"
            btnSearchForLasers.Enabled = False

        Else

            laserActivity = "Search"
            btnConnectToLaser.Enabled = True
            btnSimulation.Enabled = True
            btnStopLaserSearch.Enabled = True
            btnConfig.Enabled = True
            btnSearchForLasers.Enabled = True

            If listVwLasersFound.Items.Count > 0 Then
                btnCommsSettings.Enabled = True
            End If
        End If

    End Sub

    Private Sub HideButtonsForDownloadEvent()

        btnSearchForLasers.Visible = False
        btnStopLaserSearch.Visible = False
        btnConnectToLaser.Visible = False
        btnSimulation.Visible = False
        btnCommsSettings.Enabled = False
        btnConfig.Visible = False
        btnExit.Visible = False
        selectedLanguage.Visible = False

    End Sub

    Private Sub DownloadEmbeddedClicked(sender As Object, e As System.Windows.RoutedEventArgs)

        If connectionInProgress = False Then
            ' Proceeds with a listed laser selected, the second connection tab open, or the
            ' bootloader set in the download control. Or evaluates all three operands.
            If listVwLasersFound.SelectedItems.Count > 0 Or tabConnectionMethod.SelectedIndex = 1 Or laserDownloadControl.BootLoaderSet Then

                ' Cleared so that none of the timer handlers treats this connection as an
                ' ethernet-settings read.
                ReadLaserEthernetSettings = False

                'update the connection status textbox
                txBxConStatus.Text = FiberViewResource.rs_Connecting_To_Laser & "..."
                txbxSerialConStatus.Text = FiberViewResource.rs_Connecting_To_Laser & "..."
                txbxEtherConStatus.Text = FiberViewResource.rs_Connecting_To_Laser & "..."

                HideButtonsForDownloadEvent()

                ' Consumed by tmrEstablishCommsTimeout_Tick, which starts the catalogue download
                ' and clears it. While it is True, tmrDisplay_Tick keeps this form visible.
                downloadEmbeddedCode = True
                BootloaderSet = True

                'then try and connect to laser
                'add the comms task which starts the download embedded after 7 seconds
                ConnectToSelectedLaser()

            End If
        End If

    End Sub

    Private Sub VerifyEmbeddedClicked(sender As Object, e As System.Windows.RoutedEventArgs)

        If connectionInProgress = False Then
            If listVwLasersFound.SelectedItems.Count > 0 Or tabConnectionMethod.SelectedIndex = 1 Or laserDownloadControl.BootLoaderSet Then

                ReadLaserEthernetSettings = False

                'update the connection status textbox
                txBxConStatus.Text = FiberViewResource.rs_Connecting_To_Laser & "..."
                txbxSerialConStatus.Text = FiberViewResource.rs_Connecting_To_Laser & "..."
                txbxEtherConStatus.Text = FiberViewResource.rs_Connecting_To_Laser & "..."

                HideButtonsForDownloadEvent()

                verifyEmbeddedCode = True
                BootloaderSet = True

                'then try and connect to laser
                'add the comms task which starts the verification of the catalogues after 7 seconds
                ConnectToSelectedLaser()

            End If
        End If

    End Sub

    Private Sub ReadEmbeddedSoftwareVersions(sender As Object, e As System.Windows.RoutedEventArgs)

        If connectionInProgress = False Then
            ' Here any tab other than the first is accepted, not only index 1.
            If listVwLasersFound.SelectedItems.Count > 0 Or tabConnectionMethod.SelectedIndex <> 0 Or laserDownloadControl.BootLoaderSet Then

                ReadLaserEthernetSettings = False

                'update the connection status textbox
                txBxConStatus.Text = FiberViewResource.rs_Connecting_To_Laser & "..."
                txbxSerialConStatus.Text = FiberViewResource.rs_Connecting_To_Laser & "..."
                txbxEtherConStatus.Text = FiberViewResource.rs_Connecting_To_Laser & "..."

                HideButtonsForDownloadEvent()

                readEmbeddedSoftwareVers = True
                'then try and connect to laser
                'add the comms task which starts the read of the embedded versions,
                'after 7 seconds
                ConnectToSelectedLaser()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Called from DownLoadComplete and DisplaySoftwareVersions. It clears readEmbeddedSoftwareVers
    ''' and BootloaderSet. downloadEmbeddedCode and verifyEmbeddedCode are cleared when their task
    ''' starts in tmrEstablishCommsTimeout_Tick.
    ''' </summary>
    Public Sub SetGUIToDefaultState()

        'reset the download control
        laserDownloadControl.DownloadComplete()

        tmrDisplay.Enabled = False
        tmrUpdateVariables.Enabled = False
        BreakServerCommunicationsConnection()

        'now check to see if anything is selected and write out the here message
        If listVwLasersFound.SelectedItems.Count > 0 Then
            txBxConStatus.Text = FiberViewResource.rs_Laser & vbNewLine & listVwLasersFound.SelectedItems(0).Text & vbNewLine & FiberViewResource.rs_Selected & "..."
        Else
            txBxConStatus.Text = FiberViewResource.rs_No_Laser_Selected & "..."
            ' With nothing selected in the list, the download control's selection is cleared as
            ' well.
            laserDownloadControl.LaserSelected = ""
        End If
        txbxSerialConStatus.Text = ""
        txbxEtherConStatus.Text = ""

        btnCommsSettings.Enabled = True
        btnSimulation.Text = FiberViewResource.rs_frmStart_btnSimulation_T

        'set the visibility of btns
        btnSearchForLasers.Visible = True
        btnStopLaserSearch.Visible = True
        btnConnectToLaser.Visible = True
        btnSimulation.Visible = True
        btnConfig.Visible = True
        btnExit.Visible = True
        btnCommsSettings.Visible = True

        boolMainFormCreated = False
        btnConnectToLaser.Text = FiberViewResource.rs_Connect_To_Laser & " "
        connectionInProgress = False
        searchLaserCountIndex = 0
        readEmbeddedSoftwareVers = False
        selectedLanguage.Visible = True
        BootloaderSet = False


        LaserServerConnection.SerialConnection.VerifyingEmbedded = False
        LaserServerConnection.SerialConnection.DownloadingToLaserEmbedded = False
    End Sub

    Private Sub DownLoadComplete()

        Dim strLabel As String
        strLabel = laserDownloadControl.DownLoadLblText

        ' An empty label from the download control falls back to the completion text with the
        ' request to power cycle the laser.
        If strLabel = "" Then
            strLabel = FiberViewResource.rs_DownloadComplete & Environment.NewLine & Environment.NewLine & FiberViewResource.rs_PowerCycleTheLaser
        End If

        'write the lable into the msg box
        Dim frmform As New frmMsgBox
        ' ShowDialog blocks, so the GUI is reset only after the user acknowledges the message.
        frmform.ShowDialog(FiberViewResource.rs_Information, "Process Finished", strLabel, "", MessageBoxButtons.OK)

        SetGUIToDefaultState()

    End Sub

    Private Sub DisplaySoftwareVersions(read As Boolean)

        ' Shows the versions held in SoftwareVersionsResponse, then returns the form to its
        ' default state.
        laserDownloadControl.DisplaySoftwareVersion(downloadAndPatchCntrl.SoftwareVersionsResponse)

        SetGUIToDefaultState()
    End Sub

    Private Sub frmStart_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        ' Handlers are attached first so the download controls can report back as soon as the form
        ' is up.
        AddHandler laserDownloadControl.startSelectionChanged, AddressOf LaserActivityTabItemSelected
        AddHandler laserDownloadControl.downloadEmbSoftware, AddressOf DownloadEmbeddedClicked
        AddHandler laserDownloadControl.readEmbSoftware, AddressOf ReadEmbeddedSoftwareVersions
        AddHandler laserDownloadControl.verifyEmbSoftware, AddressOf VerifyEmbeddedClicked
        AddHandler downloadAndPatchCntrl.SoftwareVersionDataRead, AddressOf DisplaySoftwareVersions
        AddHandler downloadAndPatchCntrl.DownloadStatusChanged, AddressOf DownloadTextStatus
        AddHandler downloadAndPatchCntrl.DownloadComplete, AddressOf DownLoadComplete
        AddHandler downloadAndPatchCntrl.ProgressDetailsOfDownload, AddressOf ProgressDetailsOfDownload

        listVwLasersFound.Scrollable = True

        'Determine if multiple instances of FiberView are running
        booMultipleInstancesOfFiberView = False
        Dim iNumberOfInstances As Integer
        ' The count includes this process, so a value above 1 means another FiberView is running;
        ' for example, 2 found processes sets the flag.
        iNumberOfInstances = Process.GetProcessesByName("FiberView").Length
        'if there are any which is more than 1 i.e. this one, then another
        'one is open
        If iNumberOfInstances > 1 Then
            booMultipleInstancesOfFiberView = True
        End If

        'Start on the first page of the tab control
        tabConnectionMethod.SelectedIndex = 0

        'set up all of the global folder paths, e.g. laser data files
        'these must be in C:/ProgramData rather than C:/Program Files,
        'to allow access to all users
        SetUpApplicationFolders()

        'If comms settings exist in the registry (old version of FiberView)
        'but do not exist in the files (because program has just been upgraded)
        'Then write the existing registry comms to the files. 
        'This should hopefully resolve the apparent issue of comms settings
        'not being saved
        MigrateRegistryAndData()

        'if any new keys are added, read them
        InitialiseRegistry()

        'Read parameters back from registry
        'This is really the same as setting up the initial laser
        'communications and config values, with the exception of opening the
        'specific config for the laser selected.
        LoadSavedRegistrySettings(booMultipleInstancesOfFiberView)

        'Open the fiber eventlog
        OpenSystemEventLog()

        'Clear out the errorlogging file
        errorlog.Clear()

        'Write the language strings to settings\Language.txt
        WriteLanguageStringsAuto()

        'find out what language we are set to and check the box
        If eLanguage = eLanguages.German Then
            ' The language list order is fixed: index 1 German, 2 Chinese, 3 Japanese, and index 0
            ' for any other language.
            selectedLanguage.Items(1).Selected = True
        ElseIf eLanguage = eLanguages.Chinese Then
            selectedLanguage.Items(2).Selected = True
        ElseIf eLanguage = eLanguages.Japanese Then
            selectedLanguage.Items(3).Selected = True
        Else
            selectedLanguage.Items(0).Selected = True
        End If

        'Connect to the laser server
        LaserServerConnection = New LaserServer

        'Turn serial port debug on or off
        If My.Settings("ShowDebug") = True Then
            LaserServerConnection.SerialConnection.EnableDebug(True)
        Else
            LaserServerConnection.SerialConnection.EnableDebug(False)
        End If

        'Set up the laser server events
        LaserServerEvents = New LaserEvent

        'Assign remote notify events in the laser server
        LaserServerConnection.RequestNotify(LaserServerEvents)

        'software update check
        CheckForSoftwareUpdates(booMultipleInstancesOfFiberView)

        laserdownloadElmHost.AutoSize = True

        ' Starts the first laser search as if the search button had been pressed.
        btnRetryComms_Click(New Object, New EventArgs)

        ' Transparent hover and press colours keep the debug button from showing any highlight.
        btnDebug.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        btnDebug.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent

    End Sub

    Private Sub StartTmrSearchForLaser()
        tmrSearchForLaser.Enabled = True
    End Sub

    ' This "Comms settings" button only becomes visible if a laser
    ' is not automatically detected
    Private Sub btnCommsSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCommsSettings.Click
        'sets so that we know to read the ethernet settings after we have connected
        'to the laser

        'ensureit is enabled and if any laser has been selected to reset
        'comms
        If connectionInProgress = False Then
            If listVwLasersFound.SelectedItems.Count > 0 Or tabConnectionMethod.SelectedIndex <> 0 Then

                ' Marks this connection as an ethernet-settings read.
                ' tmrDetermineLaserCapability_Tick then repeats the interface reads, the timeout
                ' tick opens frmLaserConnection, and tmrDisplay_Tick keeps this form visible.
                ReadLaserEthernetSettings = True

                'update the connection status textbox
                txBxConStatus.Text = FiberViewResource.rs_Connecting_To_Laser & "..."
                txbxSerialConStatus.Text = FiberViewResource.rs_Connecting_To_Laser & "..."
                txbxEtherConStatus.Text = FiberViewResource.rs_Connecting_To_Laser & "..."

                'set the visibility of btns
                btnSearchForLasers.Visible = False
                btnStopLaserSearch.Visible = False
                btnConnectToLaser.Visible = False
                btnConnectToLaser.BackColor = Color.SteelBlue
                btnSimulation.Visible = False
                btnConfig.Visible = False
                btnCommsSettings.Enabled = False
                btnExit.Visible = False


                'then try and connect to laser
                'add the comms task which starts the read of the ethernet settings,
                'after 7 seconds
                ConnectToSelectedLaser()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Also called directly from frmStart_Load and RestartLaserSearch with placeholder arguments,
    ''' which are not read here.
    ''' </summary>
    Private Sub btnRetryComms_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSearchForLasers.Click
        'retried pressed, connectionInProgress
        'is now effectively set to false

        connectionInProgress = False

        'Disable the btns and the ComboBoxes showing Serial Ports
        cboPortNum.Enabled = False
        cboBaudRate.Enabled = False
        txtIPAddress.Enabled = False
        searchLaserCountIndex = 0

        'resets to laser not read in ethernet settings
        ReadLaserEthernetSettings = False

        'show the status in the Connection staus label
        'and go out and search for the laser
        txBxConStatus.Text = FiberViewResource.rs_Searching_For_Communications_Hardware & "..."
        txbxSerialConStatus.Text = FiberViewResource.rs_Searching_For_Communications_Hardware & "..."
        txbxEtherConStatus.Text = FiberViewResource.rs_Searching_For_Communications_Hardware & "..."

        'disable the connect btn
        btnConnectToLaser.Enabled = False
        btnConnectToLaser.BackColor = Color.SteelBlue
        btnSimulation.Enabled = False
        btnCommsSettings.Enabled = False
        btnConfig.Enabled = False
        btnStopLaserSearch.Enabled = True

        'remove items listed in listview
        listVwLasersFound.Items.Clear()

        'Allow user to change the highest baudrate to scan
        listSearchBaudRates = CStr(My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & "Config", "BaudRate", "57600"))

        'Start the search engine for the laser
        tmrSearchForLaser.Interval = 2000
        StartTmrSearchForLaser()

        'user hasn stopped the laser search
        searchStoppedByUser = False
    End Sub

    ' Use this if not connected to actual hardware 
    ' or if user has no comms solution
    Private Sub btnSimulation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSimulation.Click
        'goes into the simulator frm showing a list of all of the possible 
        'simulation lasers. This allows the user to load config for a different
        'laser in the config tab
        Dim formSimSelect As New frmSimulationSelection
        ' Cancel leaves everything unchanged. OK must come with a selected simulated laser, since
        ' the first selected item is read. Any other result keeps the previous strLaserName.
        Dim results As DialogResult

        results = formSimSelect.ShowDialog()
        If results = DialogResult.Cancel Then
            Exit Sub
        ElseIf results = DialogResult.OK Then
            'open the simulation laser selected
            strLaserName = formSimSelect.lstViewSimLaser.SelectedItems(0).Text
        End If

        btnSimulation.Enabled = False

        'sets up communication - shaky at the moment
        typeOfLaserCommunication = LaserConstants.TypeOfLaserConnection.Simulator
        MakeServerCommunicationsConnection()

        'set a flag to indicate that the simulator is on
        'and set the commsway to simulation
        booSimulatorOn = True


        'Disable the Comms and Config btns and the ComboBoxes showing Serial Ports
        btnConnectToLaser.Enabled = False
        btnSimulation.Enabled = False
        btnCommsSettings.Enabled = False
        btnSearchForLasers.Enabled = False
        btnStopLaserSearch.Enabled = False
        btnConfig.Enabled = False

        ' show the status in the Connection staus label
        ' and search for the laser
        txBxConStatus.Text = FiberViewResource.rs_please_wait & "..."
        txbxSerialConStatus.Text = FiberViewResource.rs_please_wait & "..."
        txbxEtherConStatus.Text = FiberViewResource.rs_please_wait & "..."

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub
    ''' <summary>
    ''' What follows a laser session depends on eProgramShutDownMode: power off, return to search,
    ''' or close to desktop. In every mode communications are broken and the start buttons are shown
    ''' first.
    ''' </summary>
    Public Sub RestartLaserSearch()

        'turn off the communications
        BreakServerCommunicationsConnection()

        'set the visibility of btns
        btnSearchForLasers.Visible = True
        btnStopLaserSearch.Visible = True
        btnCommsSettings.Visible = True
        btnConnectToLaser.Visible = True
        btnSimulation.Visible = True
        btnConfig.Visible = True
        btnExit.Visible = True

        'Reset the flag, so the current laser
        'form may be displayed again
        boolMainFormCreated = False


        'if close btn has been set to turn off pc then close and
        'close the pc down.

        If eProgramShutDownMode = eProgramShutdownModes.TurnOffPC Then
            'display the shutdown the computer form
            Dim formShutDown As New shutDownComputerDia
            'show the form if cancels then exit
            If formShutDown.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                'in case it is run in a un-authorised environment
                'close all procceses and log out
                Dim procs As Process() = Process.GetProcesses()
                ' Every other process with a main window is asked to close and is then killed.
                ' Processes with no window title are left to the system shutdown. The match is on
                ' window title, so any window titled like this form is spared.
                For Each p As Process In procs
                    Try
                        If p.MainWindowTitle.Length > 0 Then
                            'close all except this one as it isnt 
                            If Not p.MainWindowTitle.Equals(Me.Text) AndAlso p.Id <> Process.GetCurrentProcess().Id Then
                                p.CloseMainWindow()
                                p.Kill()
                                p.WaitForExit()
                            End If

                        End If
                    Catch ex As Exception

                    End Try
                Next

                'Shutdown the computer
                Process.Start("shutdown.exe", "/s /t 0")

            End If

            'if we want to go back to searching
        ElseIf eProgramShutDownMode = eProgramShutdownModes.ToSearch Then

            'Open the fiber eventlog
            OpenSystemEventLog()

            'if the search option is requested then reset btns and restart to search again
            If tabConnectionMethod.SelectedIndex = 0 Then 'serial connection
                ' On the serial tab a full search restarts. On the other tab the manual connection
                ' fields and connect button are re-enabled without searching.
                btnRetryComms_Click(New Object, New System.EventArgs)
            Else 'ethernet part of the tab control selected
                'enb the btns and the ComboBoxes showing Serial Ports
                cboPortNum.Enabled = True
                cboBaudRate.Enabled = True
                txtIPAddress.Enabled = True
                btnConnectToLaser.Enabled = True
                btnConnectToLaser.Text = FiberViewResource.rs_Connect_To_Laser & " "
                btnConnectToLaser.ForeColor = Color.White
                btnConnectToLaser.BackColor = Color.Green
                btnCommsSettings.Enabled = True
                btnConfig.Enabled = True
                btnSimulation.Enabled = True

                'indicate that we are not connected to the laser any more
                connectionInProgress = False

                'remove everything from the list vielw
                listVwLasersFound.Clear()

                'also clear the connection status box
                txBxConStatus.Text = FiberViewResource.rs_No_Laser_Selected
                txbxSerialConStatus.Text = ""
                txbxEtherConStatus.Text = ""

            End If

        ElseIf eProgramShutDownMode = eProgramShutdownModes.ToDesktop Then

            Close()

        End If

    End Sub

    ' Timer used to see if a dialog box should be displayed notifying the
    ' user of a comms failure
    Private Sub tmrEstablishCommsTimeout_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrEstablishCommsTimeout.Tick
        ' One-shot timer: the tick disables itself and sets 7000 ms for the next time it is armed.
        ' At most one embedded task starts per tick, in the order download, read versions, verify.
        ' Each flag is cleared as its task starts, so the same task cannot start twice.
        tmrEstablishCommsTimeout.Enabled = False
        tmrEstablishCommsTimeout.Interval = 7000 'milliseconds

        'if a download function was requested, start it now
        If IsDownloadFunction() Then
            If downloadEmbeddedCode = True Then
                downloadAndPatchCntrl.StartCatalogueDownload(LaserServerConnection, bytLaserCommPort, bytLaserNetworkIDNumber, laserDownloadControl.FileNameAndPath)
                downloadEmbeddedCode = False
            ElseIf readEmbeddedSoftwareVers = True Then
                downloadAndPatchCntrl.StartReadingEmbeddedVersions(LaserServerConnection, bytLaserCommPort, bytLaserNetworkIDNumber)
                readEmbeddedSoftwareVers = False
            ElseIf verifyEmbeddedCode = True Then
                downloadAndPatchCntrl.StartVerifyingEmbedded(LaserServerConnection, bytLaserCommPort, bytLaserNetworkIDNumber, laserDownloadControl.FileNameAndPath)
                verifyEmbeddedCode = False
            End If


        Else


            'if it is reading ethernet settings to get the port number, begin connecting again
            If ReadLaserEthernetSettings = False Then

                'No laser found - Failed to communicate with laser
                txBxConStatus.Text = FiberViewResource.rs_frmStart_Failed_to_communicate_with_Laser_ & Format(bytLaserNetworkIDNumber) & vbNewLine & FiberViewResource.rs_frmStart___Check_communications_connections_
                txbxSerialConStatus.Text = FiberViewResource.rs_frmStart_Failed_to_communicate_with_Laser_ & Format(bytLaserNetworkIDNumber) & vbNewLine & FiberViewResource.rs_frmStart___Check_communications_connections_
                txbxEtherConStatus.Text = FiberViewResource.rs_frmStart_Failed_to_communicate_with_Laser_ & Format(bytLaserNetworkIDNumber) & vbNewLine & FiberViewResource.rs_frmStart___Check_communications_connections_

                btnConnectToLaser.BackColor = Color.SteelBlue
            Else 'else we do some ethernet reading.

                ' ShowDialog blocks here, so the buttons and list below are only reset after the
                ' user closes the connection dialog.
                Dim frmLaserCommsDia As New frmLaserConnection
                frmLaserCommsDia.ShowDialog()

                ' The laser is no longer connected. The main form will prevent
                ' the user sending any more comms to the laser
                tmrDisplay.Enabled = False
                tmrUpdateVariables.Enabled = False

                'now check to see if anything is selected and write out the here message
                If listVwLasersFound.SelectedItems.Count > 0 Then
                    txBxConStatus.Text = FiberViewResource.rs_Laser & vbNewLine & listVwLasersFound.SelectedItems(0).Text & vbNewLine & FiberViewResource.rs_Selected & "..."
                Else
                    txBxConStatus.Text = FiberViewResource.rs_No_Laser_Selected
                End If
                txbxSerialConStatus.Text = ""
                txbxEtherConStatus.Text = ""

                btnCommsSettings.Enabled = True
            End If

            'enb the btns and the ComboBoxes showing Serial Ports
            cboPortNum.Enabled = True
            cboBaudRate.Enabled = True
            txtIPAddress.Enabled = True
            btnConnectToLaser.Enabled = True
            btnConnectToLaser.ForeColor = Color.White
            btnConnectToLaser.BackColor = Color.Green
            btnCommsSettings.Enabled = True
            btnConfig.Enabled = True
            btnSimulation.Enabled = True

            'remove everything from the list vielw
            listVwLasersFound.Clear()

            'also clear the connection status box after an ethernet settings read
            If ReadLaserEthernetSettings = True Then
                txBxConStatus.Text = FiberViewResource.rs_No_Laser_Selected
                txbxSerialConStatus.Text = ""
                txbxEtherConStatus.Text = ""
            End If

            btnSimulation.Text = FiberViewResource.rs_frmStart_btnSimulation_T

            btnSimulation.Visible = True
            btnSearchForLasers.Visible = True
            btnStopLaserSearch.Visible = True
            btnConnectToLaser.Visible = True
            btnConfig.Visible = True
            btnExit.Visible = True
            btnCommsSettings.Visible = True
            btnConnectToLaser.Text = FiberViewResource.rs_Connect_To_Laser & " "
            connectionInProgress = False
            boolMainFormCreated = False
        End If

    End Sub

    ' Timer used to show comms are live between the laser server and the
    ' simulation and that the laser is connected. It also selects to
    ' start the quick laser or the advanced laser mainform
    Private Sub tmrDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDisplay.Tick

        'stop the continuous timemr which requests an update from the laser
        '(commsguard?) to keep the comms live
        connectionInProgress = False
        btnSimulation.Enabled = True

        'reload the settings in the 
        LoadSavedRegistrySettings(booMultipleInstancesOfFiberView)

        'only open this form once.
        'load the gui for the laser

        'determine whether we want to open the quick constr or the advanced constr GUI
        'or not even at all
        If eProgramDisplayMode = eProgramDisplayModes.Advanced Then 'advanced
            If IsFiberViewToOpen() Then
                If boolMainFormCreated = False Then
                    Dim formMain As New frmMain
                    boolMainFormCreated = True
                    ' IsInitializing is True only while Show runs.
                    formMain.IsInitializing = True
                    formMain.Show()
                    formMain.IsInitializing = False
                    tmrUpdateVariables.Enabled = True

                    'check to see if we want to start the laser again with the same
                    'laser type
                    OpenNewLaserType(booMultipleInstancesOfFiberView)

                    ReadVariableStatus()

                    ' With booPowerUpInLastState off, the remote control demand comes from
                    ' booPowerUpInRemote. With it on, only the simulator restores its last control
                    ' mode, and a connected laser's demand is left as it is.
                    If booPowerUpInLastState = False Then
                        'Read the Laser Control Type system status Demands
                        LaserServerConnection.LaserData.booRemoteControlOn.varDemand = booPowerUpInRemote
                    Else
                        If booSimulatorOn = True Then
                            LaserServerConnection.LaserData.booRemoteControlOn.varDemand = booLastSimulationControlMode
                        End If
                    End If

                End If
            End If

            'if all we want to see is the system tray icon then open the icon only
        ElseIf eProgramDisplayMode = eProgramDisplayModes.SystemTray Then
            'check to see if we want to start the laser again with the same
            'laser type

            If IsFiberViewToOpen() Then
                Dim formSysTry As New frmSysTray
                OpenNewLaserType(booMultipleInstancesOfFiberView)
                ReadVariableStatus()
                tmrUpdateVariables.Enabled = True

                If booPowerUpInLastState = False Then
                    'Read the Laser Control Type system status Demands
                    LaserServerConnection.LaserData.booRemoteControlOn.varDemand = booPowerUpInRemote
                Else
                    If booSimulatorOn = True Then
                        LaserServerConnection.LaserData.booRemoteControlOn.varDemand = booLastSimulationControlMode
                    End If
                End If
                formSysTry.Show()

            End If

            'if basic sets the options so the system is like a basic laser
            ' - nothing displayed
        ElseIf eProgramDisplayMode = eProgramDisplayModes.Basic Then

            If IsFiberViewToOpen() Then

                'check to see if we want to start the laser again with the same
                'laser type
                OpenNewLaserType(booMultipleInstancesOfFiberView)

                ReadVariableStatus()
                tmrUpdateVariables.Enabled = True

                If booPowerUpInLastState = False Then
                    'Read the Laser Control Type system status Demands
                    LaserServerConnection.LaserData.booRemoteControlOn.varDemand = booPowerUpInRemote
                Else
                    If booSimulatorOn = True Then
                        LaserServerConnection.LaserData.booRemoteControlOn.varDemand = booLastSimulationControlMode
                    End If
                End If

                ' Unlike the other modes, frmMain is created here after the laser type and
                ' variable status have been read.
                If boolMainFormCreated = False Then
                    Dim formMain As New frmMain
                    boolMainFormCreated = True
                    formMain.IsInitializing = True
                    formMain.Show()
                    formMain.IsInitializing = False
                    tmrUpdateVariables.Enabled = True
                End If

            End If

        Else 'production, research, small material.
            'only open this form once.
            'load the gui for the laser
            If IsFiberViewToOpen() Then
                If boolMainFormCreated = False Then
                    Dim formMain As New frmMain
                    boolMainFormCreated = True
                    formMain.IsInitializing = True
                    formMain.Show()
                    formMain.IsInitializing = False
                    tmrUpdateVariables.Enabled = True

                    'check to see if we want to start the laser again with the same
                    'laser type
                    OpenNewLaserType(booMultipleInstancesOfFiberView)

                    ReadVariableStatus()

                    If booPowerUpInLastState = False Then
                        'Read the Laser Control Type system status Demands
                        LaserServerConnection.LaserData.booRemoteControlOn.varDemand = booPowerUpInRemote
                    Else
                        If booSimulatorOn = True Then
                            LaserServerConnection.LaserData.booRemoteControlOn.varDemand = booLastSimulationControlMode
                        End If
                    End If
                End If
            End If
        End If

        ' ReadLaserEthernetSettings is used to find out if the frmstart form needs to
        ' be displayed to ask to read the ethernet settings.
        ' If the user has not selected yet, then this form needs to
        ' remain open. Only set to show when the ethernet settings are left
        If ReadLaserEthernetSettings = False And readEmbeddedSoftwareVers = False And downloadEmbeddedCode = False And verifyEmbeddedCode = False Then
            Me.Hide()
            tmrDisplay.Enabled = False
        End If

    End Sub

    Private Sub tmrUpdateVariables_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateVariables.Tick

        ' Modulators are numbered from 1, and with a count of zero the loop does not run. The
        ' counter is a Byte, so the count must stay below 255 to avoid an overflow.
        Dim i As Byte

        ' *********************************************************************************************************
        'BELOW IS CALLED DURING STARTUP FROM ******  tmrDisplay_Tick ******

        If IsFiberViewToOpen() Then
            ReadVariableStatus()
            For i = 1 To clsLaserSpec.intNumberOfModulators
                ReadModulatorStatus(i)
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Clears the flag on every tick; this handler does not stop the timer.
    ''' </summary>
    Private Sub tmrParameterSetLoad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrParameterSetLoad.Tick
        'Called after ten seconds after program loads/laser connects.
        'stops the display with the message in the feedback label
        booLoadingParameterSet = False
    End Sub

    Private Sub tmrProcessCycleDataLoad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrProcessCycleDataLoad.Tick
        'Called ten seconds after program loads/laser connects.
        'stops the display with the message in the feedback label
        booLoadingProcessCycleData = False
        booReadProcessCycleDataAfterLoadCompletes = True
    End Sub

    Private Sub tmrUserDefinedLibraryShapeLoad_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUserDefinedLibraryShapeLoad.Tick
        'Called ten seconds after program loads/laser connects.
        'stops the display with the message in the feedback label
        tmrUserDefinedLibraryShapeLoad.Enabled = False
        booLoadingUserDefinedShapeData = False
        booReadLibraryShapeAfterLoadCompletes = True
    End Sub

    ''' <summary>
    ''' Runs once: it disables itself after determining the laser capability. That must come first,
    ''' because every clsLaserSpec check below depends on it. It ends by starting tmrDisplay, so the
    ''' interface is opened only once the capability is known.
    ''' </summary>
    Private Sub tmrDetermineLaserCapability_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDetermineLaserCapability.Tick

        ' Determine the laser type that has been connected to.

        Dim strLaserResponse As String = ""

        ' The capability is taken from the version string of DSP software entry 1.
        strLaserResponse = LaserServerConnection.LaserData.FLCC_DSP_Software(1).strVersion
        DetermineLaserCapability(strLaserResponse)

        tmrDetermineLaserCapability.Enabled = False

        If IsFiberViewToOpen() Then


            'Read the current status of the zone
            If clsLaserSpec.booExtendedZoneStatusMessagingSupported Then
                ' New laser interface details controls supported
                AddSchedulerTask("ReadZoneStatusEx," & Format(LaserConstants.LaserControlZones.AllLaserZones) & ",1")
            Else
                AddSchedulerTask("ReadZoneStatus," & Format(LaserConstants.LaserControlZones.AllLaserZones) & ",1")
            End If

            If clsLaserSpec.booPointingDiodeFitted Then
                ' Read the Pointing diode settings
                AddSchedulerTask("ReadPointingDiodeState")
                ' Brightness is executed directly rather than queued, and only on MACOS lasers
                ' that have a pointing diode.
                If clsLaserSpec.byLaserStyle = LaserConstants.LaserType.MACOS Then
                    ' Set pointing diode brightness to 100%
                    ExecuteSingleCommunicationsTask("SetPointingDiodeBrightness,100")
                End If
            End If

            ' Read the laser time totals
            If clsLaserSpec.booRunTimersSupported Then
                AddSchedulerTask("ReadTimers," & Format(LaserConstants.LaserControlZones.AllLaserZones) & ",1")
            End If

            ' The Ethernet interface channel is read only when both watchdogs and TCP/IP are
            ' supported. The RS232 channel needs watchdogs only, and ReadEthernetConfiguration is
            ' queued for every laser.
            If clsLaserSpec.booCommunicationsWatchdogsSupported And clsLaserSpec.booTCPIPSupported Then
                AddSchedulerTask("ReadInterfaceConfiguration," & Format(LaserConstants.SerialInterfaceChannel.EthernetIP) & ",1")
            End If
            If clsLaserSpec.booCommunicationsWatchdogsSupported Then
                AddSchedulerTask("ReadInterfaceConfiguration," & Format(LaserConstants.SerialInterfaceChannel.RS232) & ",1")
            End If
            AddSchedulerTask("ReadEthernetConfiguration")

            'read the configuration of the zone 8 autofocus system
            If LaserServerConnection.LaserData.byLaserStyle = LaserConstants.LaserType.MACOS Then
                ExecuteSingleCommunicationsTask("ReadZoneConfiguration,8,1")
            End If


        End If

        ' When the comms settings button started this connection, the same reads run again as
        ' single tasks, whether or not IsFiberViewToOpen passed.
        If ReadLaserEthernetSettings = True Then
            If clsLaserSpec.booCommunicationsWatchdogsSupported And clsLaserSpec.booTCPIPSupported Then
                'update the comms settings with the Ethernet showing the ethernet settings
                ExecuteSingleCommunicationsTask("ReadInterfaceConfiguration," & Format(LaserConstants.SerialInterfaceChannel.EthernetIP) & ",1")
            End If
            If clsLaserSpec.booCommunicationsWatchdogsSupported Then
                'update the comms settings with the Ethernet showing the serial connection speed
                ExecuteSingleCommunicationsTask("ReadInterfaceConfiguration," & Format(LaserConstants.SerialInterfaceChannel.RS232) & ",1")
            End If
            ExecuteSingleCommunicationsTask("ReadEthernetConfiguration")
        End If

        'start the ontinuous timemr which requests an update from the laser
        '(commsguard?) to keep the comms live
        tmrDisplay.Enabled = True
        tmrUpdateVariables.Enabled = True

    End Sub
End Class
