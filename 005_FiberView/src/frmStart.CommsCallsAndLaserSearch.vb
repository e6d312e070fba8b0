' Moves laser configuration and status between the form's fields and the laser server connection,
' and runs a timer-driven search for ethernet and serial lasers. Each Read method fetches a flat
' Object array from LaserServerConnection.LaserData and unpacks it by fixed indices into
' form-level fields or into cycle and shape records. Each Write method packs a record into the
' same kind of array and then restarts a load timer. Most server calls route an exception to
' HandleLostServerConnection. The search steps searchLaserCountIndex across timer ticks to fill
' listVwLasersFound, and ExitLaserSearch then either auto-connects or just shows the list.
Imports FiberView.FiberViewClassLib.LaserDefinitions
Imports System.Threading
Imports FiberView.My.Resources

Partial Public Class frmStart
    Inherits System.Windows.Forms.Form



    '###########################################################################################################################
    ' COMMS: Process cycle calls
    '###########################################################################################################################
#Region "Process cycle calls"
    ''' <summary>
    ''' Reply layout: index 0 is the save name, 1 the step count and 2 the in-use flag, followed by
    ''' four values per step starting at index 4*step-1. Step 1 occupies indices 3 to 6, and step 2
    ''' occupies 7 to 10.
    ''' </summary>
    Public Sub ReadProcessCycleStatus(ByVal bytCycleNumber As Byte)
        Dim vntMemoryContentsTemp As Object = Nothing

        Try
            vntMemoryContentsTemp = LaserServerConnection.LaserData.ReadProcessCycleReport(bytLaserNetworkIDNumber, bytCycleNumber)
        Catch
            ' On a failed read the method exits before any assignment, so the cycle record keeps
            ' its previous values.
            HandleLostServerConnection()
            Exit Sub
        End Try

        clsProcessCycleData(bytCycleNumber).clsSaveName.objActual = vntMemoryContentsTemp(0)
        clsProcessCycleData(bytCycleNumber).NumberOfSteps.objActual = vntMemoryContentsTemp(1)
        clsProcessCycleData(bytCycleNumber).InUse.objActual = vntMemoryContentsTemp(2)

        Dim intStepCount As Integer

        ' The step count just stored from index 1 bounds the loop, and steps are numbered from 1.
        ' A count of zero leaves every step record untouched.
        For intStepCount = 1 To clsProcessCycleData(bytCycleNumber).NumberOfSteps.objActual Step 1
            clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(intStepCount).ParameterSetNumber.objActual = vntMemoryContentsTemp(intStepCount * 4 - 1)
            clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(intStepCount).OutputMode.objActual = vntMemoryContentsTemp(intStepCount * 4)
            clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(intStepCount).AutoStep.objActual = vntMemoryContentsTemp(intStepCount * 4 + 1)
            clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(intStepCount).OutputData.objActual = vntMemoryContentsTemp(intStepCount * 4 + 2)
        Next intStepCount
    End Sub
#End Region

    '###########################################################################################################################
    ' COMMS: RunTimer calls
    '###########################################################################################################################
#Region "RunTimer calls"
    ''' <summary>
    ''' Reply layout: 0 is system on time, 1 laser on time, 2 diode segment resolution and 3 segment
    ''' count, followed by one on-time per segment from index 4.
    ''' </summary>
    Public Sub ReadRunTimerStatus()
        Dim vntMemoryContentsTemp As Object = Nothing
        Dim intIterationNumber As Integer = 0

        Try
            vntMemoryContentsTemp = LaserServerConnection.LaserData.ReadRunTimersReport(bytLaserNetworkIDNumber)
        Catch
            HandleLostServerConnection()
            Exit Sub
        End Try

        '#########################################################
        ' extract the screen data
        '#########################################################

        douSystemOnTime = vntMemoryContentsTemp(0)

        douLaserOnTime = vntMemoryContentsTemp(1)

        sinDiodeOnTimeSegmentResolution = vntMemoryContentsTemp(2)

        intDiodeOnTimeSegmentCount = vntMemoryContentsTemp(3)

        ' The total is reset before summing so that repeated reads do not accumulate. With a count
        ' of 3, indices 4, 5 and 6 are copied into douDiodeOnTimes(1) to (3) and added together;
        ' with a count of 0 the total stays 0.
        douTotalDiodeOnTime = 0

        For intIterationNumber = 1 To intDiodeOnTimeSegmentCount
            douDiodeOnTimes(intIterationNumber) = vntMemoryContentsTemp(3 + intIterationNumber)
            douTotalDiodeOnTime = douTotalDiodeOnTime + douDiodeOnTimes(intIterationNumber)
        Next
    End Sub
#End Region

    '###########################################################################################################################
    ' COMMS: Process monitoring
    '###########################################################################################################################
#Region "Process monitoring"
    Public Sub ReadProcessMonitoringConfig()
        Dim vntMemoryContentsTemp As Object = Nothing
        Dim intIterationNumber As Integer = 0

        ' A failed read is reported as a lost server connection.
        Try
            vntMemoryContentsTemp = LaserServerConnection.LaserData.ReadProcessMonitoringConfig(bytLaserNetworkIDNumber)
        Catch
            HandleLostServerConnection()
        End Try
    End Sub

    Public Sub ReadAdvancedLaserMode()
        Dim vntMemoryContentsTemp As Object = Nothing
        Dim intIterationNumber As Integer = 0

        ' A failed read is reported as a lost server connection.
        Try
            vntMemoryContentsTemp = LaserServerConnection.LaserData.ReadAdvancedLaserMode(bytLaserNetworkIDNumber)
        Catch
            HandleLostServerConnection()
        End Try
    End Sub


#End Region

    '###########################################################################################################################
    ' COMMS: Memory dump calls
    '###########################################################################################################################
#Region "Memory dump calls"
    ''' <summary>
    ''' The reply is a byte sequence in which every two bytes form one stored value, high byte
    ''' first.
    ''' </summary>
    Public Sub ReadMemoryBlockData()
        Dim vntMemoryContentsTemp As Object = Nothing
        Dim intIterationNumber As Integer = 0
        Dim intMemoryBlockLength As Integer = 0

        ' The block length is taken from LaserData right after the report. If either call throws,
        ' the length stays 0, so the unpack loop below runs no times and sinMemoryBlockReadData
        ' keeps its earlier contents.
        Try
            vntMemoryContentsTemp = LaserServerConnection.LaserData.ReadMemoryBlockReport(bytLaserNetworkIDNumber)
            intMemoryBlockLength = LaserServerConnection.LaserData.intMemoryReadBlockLength
        Catch
            'An alarm could occur which would cause a server error, this is handled elsewhere
            'Do Nothing
            ' the records buffer still holds the old data
        End Try

        ' Example: bytes 1 and 44 at indices 0 and 1 give 1*256+44 = 300 in slot 0. Byte index i
        ' always lands in slot i/2, which is whole because i is even.
        For intIterationNumber = 0 To intMemoryBlockLength - 1 Step 2
            sinMemoryBlockReadData(intIterationNumber / 2) = vntMemoryContentsTemp(intIterationNumber) * 256 + vntMemoryContentsTemp(intIterationNumber + 1)
        Next


        '#############################################
        ' read px memory block also
        '#############################################
        Try
            ' The px block has its own Try, so a failure here leaves the main block already
            ' unpacked above.
            vntMemoryContentsTemp = LaserServerConnection.LaserData.ReadPxMemoryBlockReport(bytLaserNetworkIDNumber)
            Dim intPxMemoryBlockLength As Integer = LaserServerConnection.LaserData.GetMemoryPxBlockLength
            If Not (vntMemoryContentsTemp Is Nothing) Then


                ' The buffer is resized to half the reported byte length, one slot per byte pair,
                ' before it is filled. A Nothing reply skips both the resize and the fill.
                ResizeMemoryPxBlockReadData(intPxMemoryBlockLength / 2)

                ' This loop is bounded by the reply array's own length, not by the reported px
                ' block length.
                For intIterationNumber = 0 To vntMemoryContentsTemp.length - 2 Step 2
                    sinMemoryPxBlockReadData(intIterationNumber / 2) = vntMemoryContentsTemp(intIterationNumber) * 256 + vntMemoryContentsTemp(intIterationNumber + 1)
                Next
            End If
        Catch
            'An alarm could occur which would cause a server error, this is handled elsewhere
            'Do Nothing
            ' the records buffer still holds the old data
        End Try
    End Sub

    ''' <summary>
    ''' The call goes through PRIRIVIK.SerialConnection without a Try, so any exception reaches the
    ''' caller rather than the lost-connection handler.
    ''' </summary>
    Public Function ReadMemoryContents()
        Return PRIRIVIK.SerialConnection.ReadMemoryContentsFromLaser
    End Function

#End Region

    '###########################################################################################################################
    ' COMMS: Write sub
    '###########################################################################################################################
#Region "Write sub"
    ''' <summary>
    ''' The write layout is one index lower than the read layout in ReadProcessCycleStatus because
    ''' the in-use flag is not sent. Step i goes to 4i-2 through 4i+1, so with 2 steps, step 1 fills
    ''' indices 2 to 5 and step 2 fills 6 to 9.
    ''' </summary>
    Public Sub WriteEntireProcessCycleStatusToServer(ByVal bytCycleNumber As Byte)
        ' An upper bound of 2+4n gives 3+4n slots for n steps.
        Dim vntMemoryContentsTemp(2 + clsProcessCycleData(bytCycleNumber).NumberOfSteps.objActual * 4 + 1 - 1) As Object
        Dim intIndex As Integer

        vntMemoryContentsTemp(0) = clsProcessCycleData(bytCycleNumber).clsSaveName.objActual
        vntMemoryContentsTemp(1) = clsProcessCycleData(bytCycleNumber).NumberOfSteps.objActual

        For intIndex = 1 To clsProcessCycleData(bytCycleNumber).NumberOfSteps.objActual Step 1
            vntMemoryContentsTemp(intIndex * 4 - 2) = clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(intIndex).ParameterSetNumber.objActual
            vntMemoryContentsTemp(intIndex * 4 - 1) = clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(intIndex).OutputMode.objActual
            vntMemoryContentsTemp(intIndex * 4) = clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(intIndex).AutoStep.objActual
            vntMemoryContentsTemp(intIndex * 4 + 1) = clsProcessCycleData(bytCycleNumber).clsProcessCycleStep(intIndex).OutputData.objActual
        Next

        Try
            ' LoadingProcessCycleData is reached only when the write does not throw.
            LaserServerConnection.LaserData.WriteProcessCycleReport(bytCycleNumber) = vntMemoryContentsTemp
            LoadingProcessCycleData(True)
        Catch
            HandleLostServerConnection()
        End Try
    End Sub

#End Region

    '###########################################################################################################################
    ' COMMS: Library shape calls
    '###########################################################################################################################
#Region "Library shape calls"
    ''' <summary>
    ''' After header indices 0 to 2, segment i is read from 2i+1 (end point) and 2i+2 (duration), so
    ''' segment 1 comes from indices 3 and 4.
    ''' </summary>
    Public Sub ReadLibraryShapeStatus(ByVal bytShapeNumber As Byte)
        Dim vntMemoryContentsTemp() As Object = Nothing
        Dim intStepCount As Integer

        Try
            vntMemoryContentsTemp = LaserServerConnection.LaserData.ReadLibraryShapeReport(bytLaserNetworkIDNumber, bytShapeNumber)
        Catch
            HandleLostServerConnection()
            Exit Sub
        End Try

        clsUserDefinedShapeData(bytShapeNumber).clsSaveName.objActual = vntMemoryContentsTemp(0)
        clsUserDefinedShapeData(bytShapeNumber).NumberOfSegments.objActual = vntMemoryContentsTemp(1)
        clsUserDefinedShapeData(bytShapeNumber).InUse.objActual = vntMemoryContentsTemp(2)

        For intStepCount = 1 To clsUserDefinedShapeData(bytShapeNumber).NumberOfSegments.objActual Step 1
            ' The end point is divided by 10, so a received 125 becomes 12.5.
            ' WriteEntireLibraryShapeStatusToServer multiplies by 10 to reverse this.
            clsUserDefinedShapeData(bytShapeNumber).clsPulseShapeSegment(intStepCount).SegmentEndPoint.objActual = vntMemoryContentsTemp(intStepCount * 2 + 1) / 10
            clsUserDefinedShapeData(bytShapeNumber).clsPulseShapeSegment(intStepCount).SegmentDuration.objActual = vntMemoryContentsTemp(intStepCount * 2 + 2)
        Next intStepCount
    End Sub

    ''' <summary>
    ''' Packs the name and segment count, then segment i at 2i and 2i+1, without the in-use flag.
    ''' Segment 1 fills indices 2 and 3, and an end point of 12.5 is sent as 125.
    ''' </summary>
    Public Sub WriteEntireLibraryShapeStatusToServer(ByVal bytShapeNumber As Byte)
        ' An upper bound of 2+2n gives 3+2n slots for n segments.
        Dim vntMemoryContentsTemp(2 + clsUserDefinedShapeData(bytShapeNumber).NumberOfSegments.objActual * 2 + 1 - 1) As Object
        Dim intIndex As Integer

        vntMemoryContentsTemp(0) = clsUserDefinedShapeData(bytShapeNumber).clsSaveName.objActual
        vntMemoryContentsTemp(1) = clsUserDefinedShapeData(bytShapeNumber).NumberOfSegments.objActual

        For intIndex = 1 To clsUserDefinedShapeData(bytShapeNumber).NumberOfSegments.objActual Step 1
            vntMemoryContentsTemp(intIndex * 2) = clsUserDefinedShapeData(bytShapeNumber).clsPulseShapeSegment(intIndex).SegmentEndPoint.objActual * 10
            vntMemoryContentsTemp(intIndex * 2 + 1) = clsUserDefinedShapeData(bytShapeNumber).clsPulseShapeSegment(intIndex).SegmentDuration.objActual
        Next

        Try
            ' The shape load flag and timer are set only after a write that does not throw.
            LaserServerConnection.LaserData.WriteLibraryShapeReport(bytShapeNumber) = vntMemoryContentsTemp
            LoadingUserDefinedShapeData(True)
        Catch
            HandleLostServerConnection()
        End Try
    End Sub
#End Region

    '###########################################################################################################################
    ' COMMS: Ethernet/serial comms setup
    '###########################################################################################################################
#Region "Ethernet/serial comms setup"
    ''' <summary>
    ''' Reply indices 0 to 8 map in order: RS232 watchdog enable and timeout, TCP/IP watchdog enable
    ''' and timeout, address mode, fixed address, subnet mask, default gateway and host port.
    ''' </summary>
    Public Sub ReadCommunicationsConfigurationStatusReport()
        Dim vntMemoryContentsTemp As Object = Nothing

        Try
            vntMemoryContentsTemp = LaserServerConnection.LaserData.ReadCommunicationsConfigurationReport(bytLaserNetworkIDNumber)
        Catch
            HandleLostServerConnection()
            Exit Sub
        End Try

        '#######################################
        ' extract the screen data
        '#######################################
        booRS232WatchdogEnabledState = vntMemoryContentsTemp(0)
        byRS232WatchdogTimeoutPeriod = vntMemoryContentsTemp(1)
        booTCPIPWatchdogEnabledState = vntMemoryContentsTemp(2)
        byTCPIPWatchdogTimeoutPeriod = vntMemoryContentsTemp(3)

        intTCPIPAddressMode = vntMemoryContentsTemp(4)
        strTCPIPFixedModeAddress = vntMemoryContentsTemp(5)
        strTCPIPSubnetMask = vntMemoryContentsTemp(6)
        strTCPIPDefaultGateway = vntMemoryContentsTemp(7)
        intTCPIPHostPortAddress1 = vntMemoryContentsTemp(8)

    End Sub

    ''' <summary>
    ''' Scheduler changes go straight to SerialConnection, and any exception is treated as a lost
    ''' connection.
    ''' </summary>
    Public Sub AddSchedulerTask(ByVal strTask As String)
        Try
            LaserServerConnection.SerialConnection.AddTaskToScheduler(strTask)
        Catch
            HandleLostServerConnection()
        End Try
    End Sub

    Public Sub DeleteSchedulerTask(ByVal strTask As String)
        Try
            LaserServerConnection.SerialConnection.RemoveTaskFromScheduler(strTask)
        Catch
            HandleLostServerConnection()
        End Try
    End Sub

    ''' <summary>
    ''' The exception message is captured, but the handling is the same as the other calls: a lost
    ''' server connection.
    ''' </summary>
    Public Sub ExecuteSingleCommunicationsTask(ByVal strTask As String)
        Try
            LaserServerConnection.SerialConnection.ExecuteSingleCommunicationsTask(strTask)
        Catch ex As Exception
            Dim Temp As String = ex.Message
            HandleLostServerConnection()
        End Try
    End Sub

    ''' <summary>
    ''' An alarm reset that throws is handled as a lost connection.
    ''' </summary>
    Public Sub ResetAlarm()
        Try
            LaserServerConnection.SerialConnection.ResetAlarm()
        Catch
            HandleLostServerConnection()
        End Try
    End Sub
#End Region

    '###########################################################################################################################
    ' COMMS: Data loads
    '###########################################################################################################################
#Region "Data loads"
    ''' <summary>
    ''' Each Loading method sets its loading flag and then turns its timer off and on. For a Windows
    ''' Forms Timer this restarts the full interval, so repeated calls push the next tick back.
    ''' </summary>
    Public Sub LoadingNewParameterSet(ByVal booActiveState As Boolean)
        booLoadingParameterSet = True
        tmrParameterSetLoad.Enabled = False
        tmrParameterSetLoad.Enabled = True
    End Sub

    Public Sub LoadingProcessCycleData(ByVal booActiveState As Boolean)
        booLoadingProcessCycleData = True
        tmrProcessCycleDataLoad.Enabled = False
        tmrProcessCycleDataLoad.Enabled = True
    End Sub

    Public Sub LoadingUserDefinedShapeData(ByVal booActiveState As Boolean)
        booLoadingUserDefinedShapeData = True
        tmrUserDefinedLibraryShapeLoad.Enabled = False
        tmrUserDefinedLibraryShapeLoad.Enabled = True
    End Sub
#End Region

#Region "Diagnostics"
    ''' <summary>
    ''' Both diagnostics reads use PRIRIVIK.SerialConnection without a Try, so exceptions propagate
    ''' to the caller.
    ''' </summary>
    Public Function ReadControllerEventLogPointer() As Integer
        Return PRIRIVIK.SerialConnection.ReadControllerEventLogPointer
    End Function

    Public Function ReadControllerEventLogs() As List(Of List(Of String))
        Return PRIRIVIK.SerialConnection.ReadControllerEventLogs
    End Function
#End Region


    ''' <summary>
    ''' Entries are comma-separated, and only the first three fields are kept and used as the
    ''' laser's identity, so each non-empty entry needs at least three fields. type becomes the
    ''' item's image index: the search passes 1 for ethernet results and 0 for serial ones.
    ''' </summary>
    Private Sub AddLaserInformationIntoList(ByVal type As Byte, ByVal laserList As String())
        Dim format() As String
        For Each item As String In laserList
            If item <> "" Then
                ' When the list already has items, an entry is added only if no existing item text
                ' contains its first three fields and it lacks "- ID:". Here add being True means
                ' a match was found.
                If listVwLasersFound.Items.Count > 0 Then
                    Dim add As Boolean = False
                    For Each LaserinListItem As ListViewItem In listVwLasersFound.Items
                        If (LaserinListItem.Text.Contains(String.Join(",", item.Split(","), 0, 3))) Then
                            add = True
                        End If
                    Next
                    If Not (add) Then
                        If Not (item.Contains("- ID:")) Then
                            format = item.Split(",")
                            item = format(0) & "," & format(1) & "," & format(2)
                            Dim lstItem As New ListViewItem(item, type)
                            lstItem.ToolTipText = item
                            listVwLasersFound.Items.Add(lstItem)
                        End If
                    End If
                Else
                    ' An entry that reaches an empty list is added without the duplicate or "-
                    ' ID:" checks. Later entries in the same call see a non-empty list and are
                    ' checked.
                    format = item.Split(",")
                    item = format(0) & "," & format(1) & "," & format(2)
                    Dim lstItem As New ListViewItem(item, type)
                    lstItem.ToolTipText = item
                    listVwLasersFound.Items.Add(lstItem)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each tick performs one stage chosen by searchLaserCountIndex: 0 starts an ethernet search, 1
    ''' reads its results, and 2 scans serial baud rates and finishes. The timer is stopped on entry
    ''' so that a stage cannot overlap another tick.
    ''' </summary>
    Private Sub tmrSearchForLaser_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSearchForLaser.Tick
        'Fiberview searchs if ethernet is enabled, else a ethernet port is not scanned for complicated detection routines
        'If the searchLaserCountIndex equals 0 fiberview scans for an ethernet laser if greater than 0 then it skips the ethernet scan and looks for a serial laser

        'detect a ethernet laser
        tmrSearchForLaser.Stop()

        laserDownloadControl.LaserSelected = ""
        progrBarSearchingForLasers.Visible = True

        'Set FiberView to detect a ethernet device
        If (searchLaserCountIndex = 0 And SearchEthernetEnabled) Then

            ' The status text is written only when the box can take focus.
            If txBxConStatus.CanSelect Then
                txBxConStatus.Text = FiberViewResource.rs_Searching_for_Lasers & "... "
            End If

            ' Closing first means each search starts from a newly opened ethernet connection. The
            ' results are read on the following tick, at stage 1.
            LaserServerConnection.SerialConnection.CloseEthernetConnection()
            LaserServerConnection.SerialConnection.StartEthernetConnection("", 9003, True)


        ElseIf (searchLaserCountIndex = 1 And SearchEthernetEnabled) Then

            ' Results are separated by ";". Empty pieces are skipped inside
            ' AddLaserInformationIntoList.
            Dim EthernetLasers = LaserServerConnection.SerialConnection.StrGetEthernetLaserSearch.Split(";")
            AddLaserInformationIntoList(1, EthernetLasers)

        ElseIf searchLaserCountIndex = 2 Then

            ' An empty baud-rate list skips the serial scan, and the stage still finishes below.
            If listSearchBaudRates <> "" Then
                baudRateList = listSearchBaudRates.Split(";")

                ' For Each converts each entry to Integer. searchStoppedByUser is checked once per
                ' rate, so a stop skips the remaining rates but not the one already in progress.
                For Each BaudRate As Integer In baudRateList
                    If searchStoppedByUser = False Then
                        If txBxConStatus.CanSelect Then
                            txBxConStatus.Text = FiberViewResource.rs_Searching_for_Lasers & "... "
                        End If

                        ' A serial connection is opened at each rate, and that rate's search
                        ' string is read right after.
                        LaserServerConnection.SerialConnection.StartSerialConnection(bytLaserCommPort, BaudRate, "", 9003, True)

                        Dim serialLasers As String = LaserServerConnection.SerialConnection.StrGetSerialLaserSearch
                        Dim SerialLasersAndInfo() As String = serialLasers.Split(";")
                        AddLaserInformationIntoList(0, SerialLasersAndInfo)
                    End If
                Next
            End If
        End If

        ' With ethernet disabled, stages 0 and 1 do nothing yet still advance the counter, so
        ' stage 2 runs on the third tick.
        If (searchLaserCountIndex = 2) Then
            LaserServerConnection.SerialConnection.CloseEthernetConnection()
            LaserServerConnection.SerialConnection.CloseSerialConnection()
            If listVwLasersFound.Items.Count > 0 Then
                btnCommsSettings.Enabled = True

                ' Preselecting the first item lets the last-laser branch in ExitLaserSearch
                ' proceed, because that branch requires a selection.
                If (listVwLasersFound.SelectedItems.Count = 0) Then
                    listVwLasersFound.Items(0).Selected = True
                End If
            End If

            ExitLaserSearch()

            cboPortNum.Enabled = True
            cboBaudRate.Enabled = True
            txtIPAddress.Enabled = True

            listVwLasersFound.Focus()
        Else
            searchLaserCountIndex += 1
            ' Stages after the first run at a 500 ms interval, whatever the initial interval was.
            tmrSearchForLaser.Interval = 500
            StartTmrSearchForLaser()
        End If


    End Sub

    ''' <summary>
    ''' Restores the idle search UI, resets countDownConnection to 0 and returns to the first
    ''' connection tab before deciding what to do with the results.
    ''' </summary>
    Private Sub ExitLaserSearch()

        progrBarSearchingForLasers.Visible = False
        tmrSearchForLaser.Stop()
        btnConnectToLaser.Text = FiberViewResource.rs_Connect_To_Laser & "..."
        countDownConnection = 0

        btnCommsSettings.Enabled = False

        tabConnectionMethod.SelectedIndex = 0


        ' With no lasers found, connecting stays disabled while search, stop, simulation, config,
        ' exit and port selection are re-enabled.
        If listVwLasersFound.Items.Count = 0 Then
            txBxConStatus.Text = FiberViewResource.rs_No_Lasers_Found & "..."

            txbxSerialConStatus.Text = ""
            txbxEtherConStatus.Text = ""

            btnConnectToLaser.Enabled = False
            btnSearchForLasers.Enabled = True
            btnStopLaserSearch.Enabled = True
            btnSimulation.Enabled = True
            btnConfig.Enabled = True
            btnExit.Enabled = True
            cboPortNum.Enabled = True
        Else
            ' Auto-connection is skipped when the user stopped the search or laserActivity is
            ' "Download Embedded Catalogues". The last-laser rule is tried before the single-laser
            ' rule.
            If AutoConnectLastLaserEnabled And Not (searchStoppedByUser) And Not laserActivity = "Download Embedded Catalogues" Then
                If listVwLasersFound.SelectedItems.Count > 0 Then
                    Dim ConnectedToLastLaser As Boolean = False
                    For Each item As ListViewItem In listVwLasersFound.Items

                        Dim Laser As String() = LastLaserDetails.Split(",")
                        ' The first item whose text contains LastLaserDetails is connected. If
                        ' none matches, the list is shown with its first item selected.
                        If (item.Text.Contains(LastLaserDetails)) Then
                            AutoConnectToSelectedLaser(item.Index)
                            ConnectedToLastLaser = True
                            Exit For
                        End If
                    Next

                    If Not (ConnectedToLastLaser) Then
                        DisplayTheListFirstItemSelected()
                    End If
                End If
            ElseIf AutoConnectEnabled And listVwLasersFound.Items.Count = 1 And Not (searchStoppedByUser) And Not laserActivity = "Download Embedded Catalogues" Then
                ' This branch runs only when exactly one laser was found.
                AutoConnectToSelectedLaser(0)
            Else
                DisplayTheListFirstItemSelected()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Puts the UI into a connecting state, with search, simulation and config disabled and exit
    ''' still enabled. The item is selected and autoConnect is set before ConnectToSelectedLaser is
    ''' called.
    ''' </summary>
    Private Sub AutoConnectToSelectedLaser(ByVal listIndex As Integer)
        txBxConStatus.Text = FiberViewResource.rs_Connecting_To_Laser & "..."
        txbxSerialConStatus.Text = FiberViewResource.rs_Connecting_To_Laser & "..."
        txbxEtherConStatus.Text = FiberViewResource.rs_Connecting_To_Laser & "..."

        btnConnectToLaser.Enabled = True
        btnSearchForLasers.Enabled = False
        btnSimulation.Enabled = False
        btnConfig.Enabled = False
        btnExit.Enabled = True
        listVwLasersFound.Items(listIndex).Selected = True
        autoConnect = True
        ConnectToSelectedLaser()
        listVwLasersFound.Focus()
    End Sub


End Class
