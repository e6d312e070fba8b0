Option Strict Off
Option Explicit On

Imports System.Threading
Imports LaserRemoting
Imports System.Runtime.InteropServices
Imports FLCONST2
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "Form events"

#Region "Form Colour"
    ''' <summary>
    ''' Handles the main form's lifetime, its text colour, its start-up menu and shutter setup, its
    ''' timer ticks, and the remoting events through which an outside client asks for status,
    ''' alarms, parameter sets and process cycles and sends laser commands. Each remoting handler
    ''' that touches the UI goes through Me.Invoke. For those calls the data passes through form
    ''' fields (parameterIndex, parameterSetData, readParameterSet, processCycleData), which are
    ''' written before Invoke and read after it returns. Reading a parameter set takes two calls in
    ''' order. LaserSetParameterIndex records a baseline timestamp and queues the read.
    ''' LaserParameterSet is then called until the set's last-updated time passes that baseline.
    ''' Closing first makes the laser safe, stops the scheduler and timers, and then tears down
    ''' remoting and child forms. The colour routine stores the chosen colour in the registry under
    ''' the laser's serial number and applies it to the menus, toolstrip items and nested controls.
    ''' </summary>
    Private Sub ChangeColorOfFormText(ByRef color As System.Drawing.Color)

        ' Change color of the form text
        Me.ForeColor = color

        'And set the color of the registery filed for the next startup 
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "TextColour", color.ToArgb().ToString)

        'Set the color of the drop down menus
        menuColor(msMainMenuStrip, color)
        'Set the color of the toolstrip

        For Each tsItem As ToolStripItem In tsMainToolstrip.Items
            ' Toolstrip items are coloured one by one because they are not members of Me.Controls
            ' and the control walk below would miss them.
            tsItem.ForeColor = color
        Next

        'Set the color of the labels and format-labels

        For Each ctl As Control In Me.Controls


            ' The direct children are recoloured before the Try block, so they keep the new colour
            ' even if the deeper walk below throws.
            For Each control2 As Control In ctl.Controls
                control2.ForeColor = color
            Next

            ' An exception anywhere in the nested walk is swallowed, so the outer loop goes on to
            ' the remaining top-level controls.
            Try 'This try/catch deals with the panels

                ctl.ForeColor = color

                ' The walk goes at most three levels below each top-level control, and each
                ' control it visits is also passed to ChangeFontColorOfControls.
                For Each control1 As Control In ctl.Controls
                    control1.ForeColor = color
                    ChangeFontColorOfControls(control1, color)

                    For Each ctrl As Control In control1.Controls
                        control1.ForeColor = color
                        ChangeFontColorOfControls(ctrl, color)

                        For Each ctrl1 As Control In ctrl.Controls
                            ctrl1.ForeColor = color
                            ChangeFontColorOfControls(ctrl1, color)

                        Next
                    Next
                Next

            Catch ex1 As Exception

            End Try

        Next
    End Sub

    ''' <summary>
    ''' ShutDown runs only after the close has gone through, which means FormClosing did not cancel
    ''' it.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ShutDown()
    End Sub

    ''' <summary>
    ''' Despite its name, CloseTheForm is the value written back to eventArgs.Cancel, so True keeps
    ''' the form open. If MakeSafeBeforeContinuing returns False, the close is cancelled and none of
    ''' the teardown runs.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        Dim CloseTheForm As Boolean = eventArgs.Cancel
        If MakeSafeBeforeContinuing(Me) Then
            ' A laser-off answer is sent at the next comms update: the connection stays until the
            ' laser reports off (or 5 s pass).
            Dim offBy As Date = Now.AddSeconds(5)
            ' DoEvents keeps the message loop running during the wait, so the comms updates can
            ' still arrive and set booLaserOFF. Example: the off demand is still True and
            ' booLaserOFF stays False, so the loop exits once Now reaches offBy, 5 s after the
            ' start.
            Do While frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True And Not booLaserOFF And Now < offBy
                Application.DoEvents()
            Loop

            ' The scheduler and every timer are stopped before the teardown, so no tick reads or
            ' writes laser data while forms are being disposed.
            frmStart.StopScheduler()
            tmrOneMinute.Enabled = False
            tmrStateTransition.Enabled = False
            tmrOneSecond.Enabled = False
            tmrUpdateDelay.Enabled = False
            tmrUpdateDisplay.Enabled = False
        Else
            CloseTheForm = True
        End If
        If CloseTheForm = False Then

            ' Failures while unregistering or disposing the remoting channel are ignored, and
            ' remotingControl is still set to Nothing so the close can go on.
            Try
                If remotingControl IsNot Nothing Then
                    remotingControl.UnregisterChannel()
                    remotingControl.Dispose()
                End If

                remotingControl = Nothing

            Catch ex As Exception
            End Try
            ' The loop counts down because Close removes the form from OpenForms. Counting up
            ' would skip entries or run past the shrinking count.
            For I = Application.OpenForms.Count - 1 To 0 Step -1
                Dim f As Form = Application.OpenForms(I)

                ' Every open form is closed and disposed except the start form and this one.
                If (f.Name <> "frmStart") And (f.Name <> "frmMain") Then
                    f.Close()
                    f.Dispose()

                End If
                ' In Basic mode, the child-form fields are disposed when the loop reaches this
                ' form's entry, whether or not those forms appear in OpenForms. Each field is
                ' checked for Nothing first.
                If f.Name = "frmMain" And eProgramDisplayMode = eProgramDisplayModes.Basic Then
                    If frmNewSystemStatus IsNot Nothing Then
                        frmNewSystemStatus.Dispose()
                    End If

                    If frmNewSystemOverview IsNot Nothing Then
                        frmNewSystemOverview.Dispose()
                    End If

                    If frmNewParameterEditor IsNot Nothing Then
                        frmNewParameterEditor.Dispose()
                    End If
                    If frmNewOldParameterEditor IsNot Nothing Then
                        frmNewOldParameterEditor.Dispose()
                    End If


                    If frmNewParameterStatus IsNot Nothing Then
                        frmNewParameterStatus.Dispose()
                    End If

                    If frmNewProcessCycles IsNot Nothing Then
                        frmNewProcessCycles.Dispose()
                    End If
                    If frmNewProcessCycleEditor IsNot Nothing Then
                        frmNewProcessCycleEditor.Dispose()
                    End If

                    If frmNewLogs IsNot Nothing Then
                        frmNewLogs.Dispose()
                    End If
                    If frmNewPowerTest IsNot Nothing Then
                        frmNewPowerTest.Dispose()
                    End If

                    If frmNewInterlockStatus IsNot Nothing Then
                        frmNewInterlockStatus.Dispose()
                    End If

                    If frmNewSoftwareVersions IsNot Nothing Then
                        frmNewSoftwareVersions.Dispose()
                    End If

                    If frmNewCommsMonitor IsNot Nothing Then
                        frmNewCommsMonitor.Dispose()
                    End If
                    If frmNewMCIFTest IsNot Nothing Then
                        frmNewMCIFTest.Dispose()
                    End If

                    If frmNewAdvancedDiagnostics IsNot Nothing Then
                        frmNewAdvancedDiagnostics.Dispose()
                    End If

                    If frmLaserSettings IsNot Nothing Then
                        frmLaserSettings.Dispose()
                    End If

                    If frmNewLaserModules IsNot Nothing Then
                        frmNewLaserModules.Dispose()
                    End If

                End If
            Next
            ' The laser status form is disposed in both display modes, outside the OpenForms loop.
            If frmNewLaserStatus IsNot Nothing Then
                frmNewLaserStatus.Dispose()
            End If


        End If

        'store the form close in a variable to be used inside the form

        eventArgs.Cancel = CloseTheForm

    End Sub

    ''' <summary>
    ''' Each of these remote entry points clicks the matching toolbar button, so a remote command
    ''' takes the same Click path as the operator's button press.
    ''' </summary>
    Sub LaserStandby()

        tsmbtnLaserStandby.PerformClick()

    End Sub

    Sub LaserOn()

        tsmbtnLaserOn.PerformClick()


    End Sub

    Sub LaserOff()


        tsmbtnLaserOff.PerformClick()

    End Sub

    Sub LaserReset()

        tsmbtnResetAlarm.PerformClick()

    End Sub
#End Region

#Region "Process Cycles"

    ''' <summary>
    ''' processCycleData holds the delimited string from the last remote update. It is turned into a
    ''' number array here, on the UI thread, before being sent.
    ''' </summary>
    Private Sub UpdateProcessCycles()
        shuiCommunications.SendProcessCyclesToFiberView(shuiCommunications.GetNumberArrayFromDelimitedString(processCycleData))
    End Sub

#End Region

#Region "Remoting Framework Communication Interfaces"

#Region "Laser Status Changes"

    ''' <summary>
    ''' The client is told FiberView is ready only while the form is visible, so a call during
    ''' loading reports False.
    ''' </summary>
    Private Sub FiberViewReadyState(ByRef readyState As Boolean) Handles remotingControl.CheckIfFiberViewIsReady
        readyState = Me.Visible
    End Sub
#End Region

#Region "Process Cycles"
    ''' <summary>
    ''' The current transfer cycle number and the failed and complete flags are copied into the
    ''' caller's ByRef structure. Nothing is marshalled to the UI thread.
    ''' </summary>
    Private Sub ProcessCycleStatus(ByRef processCycleStat As LaserRemoting.ProcessCycleStatus) Handles remotingControl.LaserProcessCycleStats
        processCycleStat.CurrentProcessCycle = shuiCommunications.byTransferringCycleNumber
        processCycleStat.TransferFailed = shuiCommunications.processCycleTransferFailed
        processCycleStat.TransferComplete = shuiCommunications.processCycleTransferComplete
    End Sub

    Private Sub LaserProcessCyclesUpdate(ByVal processCycles As String) Handles remotingControl.LaserProcessCyclesUpdate

        ' The field must be written before Invoke, because UpdateProcessCycles reads it on the UI
        ' thread. Invoke blocks until that read is done.
        processCycleData = processCycles
        Me.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf UpdateProcessCycles))

    End Sub

#End Region

#Region "Parameter Sets"

    ''' <summary>
    ''' The read counts as done only when the set's datLastUpdated is later than the baseline
    ''' recorded by RemoteSetParameterIndex. Example: baseline 10:00:00 and current 10:00:02 give
    ''' positive ticks, so the status is read, the pending flag is cleared and the data is filled
    ''' in. Equal times give zero ticks and leave everything unchanged.
    ''' </summary>
    Private Sub RemoteReadParameterSet()

        datCurrentUpdateTimeRecord = frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterIndex).datLastUpdated

        Dim timeChange As TimeSpan = datCurrentUpdateTimeRecord.Subtract(datInitialUpdateTimeRecord)

        If timeChange.Ticks > 0 Then
            frmStart.ReadParameterSetStatus((parameterIndex))
            readParameterSet = False
            parameterSetData = shuiCommunications.SendParameterSetDataToShui(parameterIndex)

        End If

    End Sub

    Private Function LaserParameterSet(ByRef parameterSet As String, ByVal parameterIndex As Byte) As Boolean Handles remotingControl.LaserParameterSet

        ' The result is cleared first, so a poll made before the set has updated returns an empty
        ' string rather than stale data.
        parameterSetData = ""

        Me.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf RemoteReadParameterSet))

        ' Invoke is synchronous, so parameterSetData already holds either the new data or the
        ' empty string cleared above.
        parameterSet = parameterSetData

        ' Returns True once RemoteReadParameterSet has cleared readParameterSet. That happens only
        ' after a fresh update, so the client polls until it gets True.
        Return Not readParameterSet

    End Function

    Private Sub RemoteSetParameterIndex()

        ' The baseline timestamp is taken before the read command is queued, so any update the
        ' read causes counts as newer.
        datInitialUpdateTimeRecord = frmStart.LaserServerConnection.LaserData.clsParameterSetData(parameterIndex).datLastUpdated

        frmStart.ExecuteSingleCommunicationsTask(("ReadParameterSet," & parameterIndex.ToString))
        ' Marks a read as pending. LaserParameterSet keeps returning False until
        ' RemoteReadParameterSet clears this flag.
        readParameterSet = True
    End Sub

    Private Sub LaserSetParameterIndex(ByVal parameterIndexToBeRead As Byte) Handles remotingControl.LaserSetParameterIndex

        ' parameterIndex is a form field shared with RemoteReadParameterSet, so this call must
        ' come before LaserParameterSet for the same set.
        parameterIndex = parameterIndexToBeRead
        Me.Invoke(New System.Windows.Forms.MethodInvoker(AddressOf RemoteSetParameterIndex))
    End Sub

#End Region

#Region "Laser Control"
    Private Sub LaserRemote()

        ' Switching to remote control, like switching back to operator control, does nothing
        ' unless the access check for level 1 passes.
        If NoPermisionAtThisAccessLevel(1, Me) Then
            Exit Sub
        End If

        frmStart.LaserServerConnection.LaserData.booRemoteControlOn.varDemand = True

        ' Flags the status data as changed, so the new remote-control demand is picked up as a
        ' status update.
        booLaserStatusDataHasChanged = True

    End Sub

    Private Sub LaserOperator()

        If NoPermisionAtThisAccessLevel(1, Me) Then
            Exit Sub
        End If

        frmStart.LaserServerConnection.LaserData.booRemoteControlOn.varDemand = False

        booLaserStatusDataHasChanged = True

    End Sub


    Private Sub PointDiodeOn()
        ' The pointing diode demand is written only when the laser spec says a diode is fitted.
        ' Otherwise the command is silently ignored.
        If clsLaserSpec.booPointingDiodeFitted Then
            frmStart.LaserServerConnection.LaserData.PointingDiodeOn.varDemand = True
        End If
    End Sub

    Private Sub PointDiodeOff()
        If clsLaserSpec.booPointingDiodeFitted Then
            frmStart.LaserServerConnection.LaserData.PointingDiodeOn.varDemand = False
        End If
    End Sub

#End Region

#Region "Alarms and Status"
    ''' <summary>
    ''' The list is filled in a fixed order: off, starting, standby, on, monitored mode, remote
    ''' control, two entries that are always True, and HeNe. It has no keys, so the client has to
    ''' read it by position.
    ''' </summary>
    Private Sub LaserStatus(ByVal statusList As System.Collections.Generic.List(Of Boolean)) Handles remotingControl.LaserStatus

        Dim imon As Boolean = False

        ' imon is True only in monitored mode. Parameter mode and any other mode leave it False.
        If clsProcessingMode.objDemand = LaserConstants.ProcessingMode.eMonitoredMode Then
            imon = True
        ElseIf clsProcessingMode.objDemand = LaserConstants.ProcessingMode.eParameterMode Then
            imon = False
        End If

        statusList.Add(booLaserOFF)
        statusList.Add(booLaserSTARTING)
        statusList.Add(booLaserInStandby)
        statusList.Add(booLaserON)
        statusList.Add(imon)
        statusList.Add(booRemoteControlOn)
        statusList.Add(True)
        statusList.Add(True)
        statusList.Add(booHeNeON)

    End Sub


    Private Sub LaserAlarms(ByVal laserControlEvent As String, ByRef alarmString As String) Handles remotingControl.LaserAlarms

        ' Once the remoting channel is unregistered, an empty string is returned instead of
        ' building the alarm text.
        If remotingControl.remotingChannelUnreg = True Then
            alarmString = ""
        Else
            ' The alarm text is followed by "@:" and the current tick count, so each reply carries
            ' the time it was built.
            alarmString = BuildAlarmStatusString() & "@:" & Convert.ToString(Date.Now.Ticks)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Maps a command string to an action run on the UI thread. A string that matches no case does
    ''' nothing, and any exception, including one from Invoke during shutdown, is swallowed so the
    ''' remote caller gets no error back.
    ''' </summary>
    Private Sub LaserControl(ByVal laserControlEvent As String) Handles remotingControl.LaserCommand


        Try
            Select Case laserControlEvent

                Case "On"
                    Invoke(New System.Windows.Forms.MethodInvoker(AddressOf LaserOn))
                Case "Off"

                    Invoke(New System.Windows.Forms.MethodInvoker(AddressOf LaserOff))
                Case "Standby"

                    Invoke(New System.Windows.Forms.MethodInvoker(AddressOf LaserStandby))
                Case "Reset"
                    Invoke(New System.Windows.Forms.MethodInvoker(AddressOf LaserReset))

                Case "Remote"
                    Invoke(New System.Windows.Forms.MethodInvoker(AddressOf LaserRemote))

                Case "Operator"
                    Invoke(New System.Windows.Forms.MethodInvoker(AddressOf LaserOperator))

                Case "PointDiodeOn"
                    Invoke(New System.Windows.Forms.MethodInvoker(AddressOf PointDiodeOn))

                Case "PointDiodeOff"
                    Invoke(New System.Windows.Forms.MethodInvoker(AddressOf PointDiodeOff))

            End Select

        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Only the drop-down items under each top-level menu entry are recoloured here. The top-level
    ''' entries keep the MenuStrip's own ForeColor.
    ''' </summary>
    Private Sub menuColor(ByVal menus As MenuStrip, ByVal color As System.Drawing.Color)


        For Each menuitem As ToolStripMenuItem In menus.Items

            ChangeColorOfItems(menuitem.DropDownItems, color)

        Next


    End Sub

    ''' <summary>
    ''' Recurses into the drop-downs of each item whose type is exactly ToolStripMenuItem.
    ''' Separators and other item types are skipped, and any exception stops the walk quietly.
    ''' </summary>
    Private Sub ChangeColorOfItems(ByVal dropDownItem As ToolStripItemCollection, ByVal color As System.Drawing.Color)

        Try
            For Each item As Object In dropDownItem
                If item.GetType Is GetType(ToolStripMenuItem) Then

                    Dim item2 As ToolStripMenuItem

                    item2 = CType(item, ToolStripMenuItem)
                    item2.ForeColor = color

                    If item2.HasDropDownItems Then
                        ChangeColorOfItems(item2.DropDownItems, color)
                    Else
                        item2.ForeColor = color
                    End If

                End If

            Next

        Catch e As Exception

        End Try

    End Sub

#End Region

#Region "Load"
    ''' <summary>
    ''' Sets up the form from the display mode and the laser spec, which decide which menus and
    ''' toolbar buttons show. After that it loads the shutter state, starts the timers and sets the
    ''' title.
    ''' </summary>
    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        WriteLanguageStringsAuto()

        msmAbout_Web.Visible = True

        msMainMenuStrip.ForeColor = SystemColors.Highlight

        tsmbtnLockout.Image = ImgeLstInternetImages.Images(0)
        tsmbtnPrimaryUser.Image = ImgeLstInternetImages.Images(2)

        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced

                ' In Advanced mode the two selector forms are embedded in panels. TopLevel must be
                ' False before Parent is set, because WinForms will not let a top-level form be a
                ' child control.
                frmPanSelectOverView = New frmSelectOverView
                'choose panel
                frmPanSelectOverView.Size = panSelectOverView.Size
                frmPanSelectOverView.TopLevel = False
                frmPanSelectOverView.ShowInTaskbar = False
                frmPanSelectOverView.FormBorderStyle = Windows.Forms.FormBorderStyle.None

                frmPanSelectOverView.Parent = panSelectOverView
                frmPanSelectOverView.Show()

                frmPanSelectMainView = New frmSelectMainView
                'choose panel
                frmPanSelectMainView.Size = panSelectMainView.Size
                frmPanSelectMainView.TopLevel = False
                frmPanSelectMainView.ShowInTaskbar = False
                frmPanSelectMainView.FormBorderStyle = Windows.Forms.FormBorderStyle.None

                frmPanSelectMainView.Parent = panSelectMainView
                frmPanSelectMainView.Show()
            ' Basic mode embeds no selector forms.
            Case eProgramDisplayModes.Basic
        End Select


        msmTools_ProcessVision.Enabled = VisionHardwarePresent()

        msmView_Display_ProcessCycleEditor.Enabled = clsLaserSpec.booProcessCyclesSupported
        msmMode_ParameterMode_ProcessCycles.Enabled = clsLaserSpec.booProcessCyclesSupported

        If frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = LaserConstants.ProcessingMode.eParameterMode Then
            msmMode_ParameterMode_ParameterSets.Checked = True
        End If

        If clsLaserSpec.booProcessCyclesSupported Then
            If frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = LaserConstants.ProcessingMode.eMonitoredMode Then
                msmMode_ParameterMode_ProcessCycles.Checked = True
            End If
        End If

        'display the point diode button
        tsmbtnDiode.Visible = clsLaserSpec.booPointingDiodeFitted
        ToolStripSeparator3.Visible = clsLaserSpec.booPointingDiodeFitted

        ' Laser styles below 129 show the scan-head menu whenever a scanner is fitted, but the
        ' scanner toolbar button only in Advanced mode. Styles 129 and above hide the scanner and
        ' vision items.
        If (clsLaserSpec.byLaserStyle < 129) Then
            msmTools_ScanHeadInterface.Visible = booScannerFitted
            tssScanHeadInterface.Visible = booScannerFitted
            If eProgramDisplayMode = eProgramDisplayModes.Advanced Then

                tsmbtnScanner.Visible = booScannerFitted
                ToolStripSeparatorScanner.Visible = booScannerFitted
            Else
                tsmbtnScanner.Visible = False
                ToolStripSeparatorScanner.Visible = False
            End If
        Else
            tsmbtnScanner.Visible = False
            ToolStripSeparatorScanner.Visible = False

            msmTools_ScanHeadInterface.Visible = False
            tssScanHeadInterface.Visible = False

            'display vehicle menu
            msmTools_ProcessVision.Visible = False


            ToolStripSeparator8.Visible = False
        End If


        ' For style 129, the process-monitoring and pierce-detect menus are shown only when the
        ' pset pierce detect is not available, the build configuration is 0 or 1, and
        ' vhpConfiguration is 0. In every other case they stay hidden.
        If (clsLaserSpec.byLaserStyle = 129) Then
            tsmBtnInterlockReset.Visible = False
            msmView_Display_Maintenance_PowerTest.Visible = False
            If clsLaserSpec.booPsetPierceDetectAvailable Then
                msmTools_ProcessMonitoring.Visible = False
                msmTools_PierceDetect.Visible = False
            Else

                ' to keep backwards compatibility of addressing alarm events for older laser processors
                If clsLaserSpec.intBuildConfiguration = 1 Or clsLaserSpec.intBuildConfiguration = 0 Then


                    If clsLaserSpec.vhpConfiguration = 0 Then
                        msmTools_ProcessMonitoring.Visible = True
                        msmTools_PierceDetect.Visible = True
                    Else
                        msmTools_ProcessMonitoring.Visible = False
                        msmTools_PierceDetect.Visible = False

                    End If

                Else
                    msmTools_ProcessMonitoring.Visible = False
                    msmTools_PierceDetect.Visible = False
                End If
            End If
            If clsLaserSpec.booControlLogsAvailable Then
                msmEventLogs.Visible = True
            End If

            ' Style 129 also asks for the trial period state and creates the laser modules form up
            ' front.
            frmStart.LaserServerConnection.LaserData.ReadTrialPeriodState.varDemand = True
            frmNewLaserModules = New frmLaserModules

        Else
            msmTools_ProcessMonitoring.Visible = False
            msmTools_PierceDetect.Visible = False


            ' Every style other than 129 and 130 hides interlock reset, laser modules and the
            ' power calibration items, and shows the power test.
            If Not clsLaserSpec.byLaserStyle = 130 Then
                tsmBtnInterlockReset.Visible = False
                msmView_Display_Maintenance_PowerTest.Visible = True

                msmView_Display_LaserModules.Visible = False
                tsPowerCalibration.Visible = False
                tsPowerCalibrationSettings.Visible = False
            Else
                'Only this laser style has the newer board fitted that supports reading the temperature configuration
                frmStart.AddSchedulerTask("ReadLaserTempConfig,0,1")

            End If
        End If


        If My.Settings.Item("ShowDevTools") = True Then
            'set the development tools menu
            tsDevelopmentTools.Visible = True
        Else
            tsDevelopmentTools.Visible = False
        End If
        ' Panels and shutter state are set up before the display timers are enabled.
        InitialisePanels()
        CheckShutterSettings()

        tmrUpdateDisplay.Enabled = True
        tmrOneSecond.Enabled = True
        tmrOneMinute.Enabled = True

        Me.Text = BrandString.FormHeader & ", " & My.Resources.FiberViewResource.rs_frmScratch_labLaserSerialNumber_T & " " & clsLaserSpec.strSerialNumber


        ' Gives the drop-down items the same Highlight colour as the menu strip set above.
        menuColor(msMainMenuStrip, SystemColors.Highlight)

    End Sub
    ''' <summary>
    ''' Loads the shutter state from laser data. Shutter i+1 uses bit 2&lt;&lt;i, and mask 30 covers
    ''' bits 1 to 4. Example: byteShuttersOpen = 6 marks shutters 1 and 2 open, and the last set bit
    ''' wins, so intShuttersSelected becomes 2. A value of 1 ANDs to 0 with the mask, so the shutter
    ''' counts as closed.
    ''' </summary>
    Private Sub CheckShutterSettings()
        Dim byShutterStates As Byte
        If frmStart.LaserServerConnection Is Nothing Then Exit Sub

        shutterControl.booShutterFitted = frmStart.LaserServerConnection.LaserData.boolShuttersFitted

        If shutterControl.booShutterFitted Then
            byShutterStates = frmStart.LaserServerConnection.LaserData.byteShuttersOpen
            ' With Option Strict Off, any non-zero masked value converts to True.
            If byShutterStates And 30 Then
                shutterControl.boolShutterOpen = True
                For i As Integer = 0 To shutterControl.numberOfShutters - 1
                    If byShutterStates And (2 << i) Then
                        shutterControl.intShuttersSelected = i + 1
                    End If
                Next
            Else
                shutterControl.boolShutterOpen = False
            End If

            byShutterStates = frmStart.LaserServerConnection.LaserData.byteShuttersEnabled

            If byShutterStates And 30 Then
                For i As Integer = 0 To shutterControl.numberOfShutters - 1
                    shutterControl.booShuttersEnabled(i) = CBool(byShutterStates And (2 << i))
                    ' A selected shutter that is not enabled loses its selection, which falls back
                    ' to 0.
                    If shutterControl.booShuttersEnabled(i) = False And (i + 1 = shutterControl.intShuttersSelected) Then
                        shutterControl.intShuttersSelected = 0
                    End If
                Next i

                ' Demand and actual are both set to the same masked value read from the laser.
                frmStart.LaserServerConnection.LaserData.intEnableShutters.varDemand = (byShutterStates And 30)
                frmStart.LaserServerConnection.LaserData.intEnableShutters.varActual = (byShutterStates And 30)

            Else

                For i As Integer = 0 To shutterControl.numberOfShutters - 1
                    shutterControl.booShuttersEnabled(i) = False
                Next i

                frmStart.LaserServerConnection.LaserData.intEnableShutters.varDemand = 0
                frmStart.LaserServerConnection.LaserData.intEnableShutters.varActual = 0
                shutterControl.intShuttersSelected = 0

            End If


            ' The remote-routing mask follows the same bit layout and the same fall-back to 0 as
            ' the enable mask above.
            byShutterStates = frmStart.LaserServerConnection.LaserData.byteShuttersToRemote

            If byShutterStates And 30 Then
                For i As Integer = 0 To shutterControl.numberOfShutters - 1
                    shutterControl.booShuttersRemote(i) = CBool(byShutterStates And (2 << i))
                Next i
                frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varDemand = (byShutterStates And 30)
                frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varActual = (byShutterStates And 30)
            Else
                For i As Integer = 0 To shutterControl.numberOfShutters - 1
                    shutterControl.booShuttersRemote(i) = False
                Next i
                frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varDemand = 0
                frmStart.LaserServerConnection.LaserData.intShuttersToRemote.varActual = 0
            End If
        End If

    End Sub
#Region "Shutter Control"

    Private Sub tsmbtnShutterEnable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmbtnShutterEnable.Click
        ' Arms the open button and starts the open timer with a count of 5. The enable button is
        ' disabled so it cannot be armed twice.
        intShutterOpenTime = 5
        tsmbtnShutterOpen.Enabled = True
        shutterControl.boolShutterOpenTimerStarted = True
        tsmbtnShutterEnable.Enabled = False
    End Sub
    Private Sub tsmbtnShutterOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmbtnShutterOpen.Click
        Dim byShutterMask As Integer
        boolAlternateShutterUpdate = False
        ' 1 << selected puts the selected shutter on the same bit CheckShutterSettings reads.
        ' Example: shutter 2 gives mask 4, which equals 2<<1.
        byShutterMask = 1 << shutterControl.intShuttersSelected
        ' Actual is set to 255 before the demand. No power-of-two mask equals 255, and neither
        ' does the close demand of 0, so demand and actual always differ after these two lines.
        frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 255
        frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = byShutterMask
        tsmbtnShutterEnable.Enabled = False
        intShutterOpenTime = 0
        tsmbtnShutterOpen.Enabled = False
        shutterControl.boolShutterOpen = True
    End Sub

    Private Sub tsmbtnShutterClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmbtnShutterClose.Click
        tsmbtnShutterOpen.Enabled = False
        shutterControl.boolShutterOpen = False
        frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 255
        frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 0
    End Sub

#End Region

#End Region

#Region "Timer Events"

#Region "State Transition"

    ''' <summary>
    ''' Counts ticks until the reported on and standby states match their demands, and waits at
    ''' least three ticks before accepting a match. If the 300th tick comes with no match, it
    ''' demands laser off and stops.
    ''' </summary>
    Private Sub tmrStateTransition_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrStateTransition.Tick
        Dim intLimit1 As Short
        intLimit1 = 300
        'State Transition
        shoStateTransitionTicks = shoStateTransitionTicks + 1
        If booLaserON = frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand And booLaserInStandby = frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand And shoStateTransitionTicks > 2 Then
            tmrStateTransition.Enabled = False
            shoStateTransitionTicks = 0
        ElseIf shoStateTransitionTicks = intLimit1 Then
            frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
            frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False
            frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True
            tmrStateTransition.Enabled = False
            shoStateTransitionTicks = 0
        End If

    End Sub

#End Region

#Region "One minute events"
    Private Sub tmrOneMinute_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrOneMinute.Tick

        ' Each tick adds one minute to the system time and one to the time for the current state.
        ' On wins over standby, and standby over off.
        lonSystemOnTime = lonSystemOnTime + 1

        If booLaserON Then
            lonLaserOnTime = lonLaserOnTime + 1
        ElseIf booLaserInStandby Then
            lonLaserStandbyTime = lonLaserStandbyTime + 1
        ElseIf booLaserOFF Then
            lonLaserOffTime = lonLaserOffTime + 1
        End If

        'Use the minute timer to check the log file sizes
        CheckSystemEventLogSize()
        CheckAlarmLogSize()
        CheckWarningLogSize()
        CheckEventLogSize()
        CheckAlarmDataLogSize()
        CheckMaintLogSize()

        If (booDiodesHaveBeenCalibrated And booDiodeCalibrationWarningEnabled And Not booSuppressDiodeCalibrationWarning) Then

            ' DateDiff counts whole calendar days. Example: with 30 days allowed, the warning
            ' opens on the 30th day after the last calibration. A new dialog is created only when
            ' none exists or the previous one is disposed.
            If (DateDiff(DateInterval.Day, datLastDiodeCalibrationDate, Date.Today) >= intDaysAllowedBetweenDiodeCalibrations) Then
                If Not IsNothing(frmNewDiodeCalibrationDueWarning) Then
                    If frmNewDiodeCalibrationDueWarning.IsDisposed Then
                        frmNewDiodeCalibrationDueWarning = New frmDiodeCalibrationDueWarning
                        frmNewDiodeCalibrationDueWarning.ShowDialog(Me)
                    End If
                Else
                    frmNewDiodeCalibrationDueWarning = New frmDiodeCalibrationDueWarning
                    frmNewDiodeCalibrationDueWarning.ShowDialog(Me)
                End If
            End If
        End If

        ' If the factory title cannot be built, for example because remotingControl is Nothing,
        ' the standard serial-number title is set instead.
        Try

            If factoryRun = True Then
                Me.Text = BrandString.FormHeader & ", Internal Use MACID " & macIdMatch & ":" & clsLaserSpec.strSerialNumber & ":" & Convert.ToString(remotingControl.PortNumber)
            End If


        Catch ex As Exception

            Me.Text = BrandString.FormHeader & ", " & My.Resources.FiberViewResource.rs_frmScratch_labLaserSerialNumber_T & clsLaserSpec.strSerialNumber

        End Try


    End Sub

#End Region

#End Region

#End Region

End Class
