' Keeps the main window's controls in step with the laser and lets the user open the display, mode
' and access-level views. A one-second timer refreshes the start button, the TCP/IP primary-user
' and lockout buttons, the shutter buttons and their countdown, and the status label, and extends
' the graph record. A faster display timer refreshes the menu, tool and status strips, polls a
' force-off hotkey, and serves queued form-switch and parameter-mode requests by calling the same
' click handlers the View and Mode menus use. Each view handler branches on eProgramDisplayMode:
' Advanced puts a new form into a panel of this window, while Basic toggles a separate floating
' window held in a form-level field, with the menu item's Checked flag tracking it.
Option Strict Off
Option Explicit On

Imports FLCONST2.LaserConstants
Imports FiberView.My.Resources.FiberViewResource
Imports System.Threading
Imports System.Management
Imports System.Data.SqlClient

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shutter settings are checked only on every other tick, because boolAlternateShutterUpdate is
	''' flipped at the end of each tick. The start-button, comms, countdown and label updates run on
	''' every tick.
	''' </summary>
	Private Sub tmrOneSecond_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrOneSecond.Tick
        ' For laser style 129 with build configuration 3 or 0 and a name starting "TC", the start
        ' button is unlocked every second tick. The counter goes from 0 to 1 on the first tick,
        ' reaches 2 on the next, sets EnableStartButton and goes back to 0.
        If clsLaserSpec.byLaserStyle = 129 And _
              (clsLaserSpec.intBuildConfiguration = 3 Or clsLaserSpec.intBuildConfiguration = 0) And _
              strLaserName.Substring(0, 2) = "TC" Then
            TCStartButtonCounter += 1
            If TCStartButtonCounter = 2 Then
                EnableStartButton = True
                TCStartButtonCounter = 0
            End If
        End If
        If clsLaserSpec.vhpConfiguration And Not booPSUDischargedStatus Then EnableStartButton = True      'vhp laser supply unlocks start button once discharge command issued

        ' PrimaryCOMSStatus is read as bit flags. Value 2 selects primary or secondary user and
        ' value 1 selects locked or unlocked, so 3 shows primary and locked, 2 primary and
        ' unlocked, 1 secondary and locked, 0 secondary and unlocked.
        If clsLaserSpec.booTCPIPSupported Then
            ' The comms buttons and their separators are hidden only when the status is zero
            ' outside simulation. With the simulator on they stay visible even at status 0.
            If PrimaryCOMSStatus = 0 And Not booSimulatorOn Then
                'coms are not active- so hide primary user button and lockout button
                tsmbtnPrimaryUser.Visible = False
                tsmbtnLockout.Visible = False
                Me.ToolStripSeparator11.Visible = False
                Me.ToolStripSeparator4.Visible = False
            Else
                'coms are active, so show the coms buttons
                tsmbtnPrimaryUser.Visible = True
                tsmbtnLockout.Visible = True
                Me.ToolStripSeparator11.Visible = True
                Me.ToolStripSeparator4.Visible = True
            End If
            ' Images 3 and 2 are the secondary and primary icons, and 0 and 1 below are unlocked
            ' and locked. The only guard is Count > 0, so a non-empty image list needs at least
            ' four images.
            If (PrimaryCOMSStatus And 2) = 0 Then
                tsmbtnPrimaryUser.Text = rs_Secondary_User
                If ImgeLstInternetImages.Images.Count > 0 Then tsmbtnPrimaryUser.Image = ImgeLstInternetImages.Images(3)
            Else
                tsmbtnPrimaryUser.Text = rs_Primary_User
                If ImgeLstInternetImages.Images.Count > 0 Then tsmbtnPrimaryUser.Image = ImgeLstInternetImages.Images(2)
            End If
            If (PrimaryCOMSStatus And 1) = 0 Then
                tsmbtnLockout.Text = rs_Unlocked
                If ImgeLstInternetImages.Images.Count > 0 Then tsmbtnLockout.Image = ImgeLstInternetImages.Images(0)
            Else
                If ImgeLstInternetImages.Images.Count > 0 Then tsmbtnLockout.Image = ImgeLstInternetImages.Images(1)
                tsmbtnLockout.Text = rs_Locked
            End If

        End If
        ' Any exception from the shutter check is swallowed, so the button, countdown and label
        ' updates below still run on this tick.
        Try
            If boolAlternateShutterUpdate Then
                If Not shutterControl.boolShutterStatusChanged Then   ' do not update if shutter status data is updating
                    CheckShutterSettings()
                End If
            End If
        Catch ex As Exception
        End Try

        ' Create shutter open button sequence
        If shutterControl.intShuttersSelected > 0 And Not shutterControl.boolShutterOpen And Not shutterControl.booShuttersRemote.Contains(True) Then
            ' The enable button is on only when at least one shutter is selected, no shutter is
            ' open and no shutter is under remote control; any one failing condition disables it.
            tsmbtnShutterEnable.Enabled = True
        Else
            tsmbtnShutterEnable.Enabled = False
        End If
        ' The close button follows whether any shutter is enabled, independent of the open state
        ' tested just above.
        tsmbtnShutterClose.Enabled = shutterControl.booShuttersEnabled.Contains(True)

        ' intShutterOpenTime is a seconds countdown, and values below 0 skip this block. From 3
        ' the button shows "(3 s)" on yellow, then 2 and 1. At 0 the text, colour and enabled
        ' state are reset and the shutter timer flag is cleared, then the decrement leaves -1,
        ' which stops further updates.
        If intShutterOpenTime > -1 Then
            tsmbtnShutterOpen.Text = rs_Shutter_Open & " (" & Convert.ToString(intShutterOpenTime) & " s)"
            tsmbtnShutterOpen.BackColor = Color.Yellow
            ' Text and colour are reset in the same tick that reached zero, so the button never
            ' shows "(0 s)".
            If intShutterOpenTime = 0 Then
                tsmbtnShutterOpen.Text = rs_Shutter_Open
                tsmbtnShutterOpen.BackColor = System.Drawing.SystemColors.Control
                tsmbtnShutterOpen.Enabled = False
                shutterControl.boolShutterOpenTimerStarted = False
            End If
            intShutterOpenTime -= 1
        End If

        ' In simulation the label is written only when its text differs. Otherwise it shows the
        ' serial message rate rounded to a whole number, for example 12.6 becomes "13" followed by
        ' the per-second suffix.
        If booSimulatorOn Then
            If Not sslabProgramMode.Text = rs_Simulation Then sslabProgramMode.Text = rs_Simulation
        Else
            sslabProgramMode.Text = Format(douSerialMessageRate, "0") & My.Resources.FiberViewResource.rs_frmMain__msg_sec
        End If
        ' The graph record is extended on every tick, whatever the comms or simulation state.
        KeepRollingRecordOfGraphData()
        ' Flipping here means the shutter check above runs on alternate ticks only.
        boolAlternateShutterUpdate = Not boolAlternateShutterUpdate
    End Sub
    ''' <summary>
    ''' The strips are refreshed first, so the hotkey and any pending view or mode requests are
    ''' handled after the menu and status state for this tick is current.
    ''' </summary>
    Private Sub tmrUpdateDisplay_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrUpdateDisplay.Tick
        UpdateMenuStrip()
        UpdateToolStrip()

        UpdateStatusStrip()

        'Trap the Key used to force the laser off.
        ' 
        Dim keyOffState As Short = 0
        ' GetAsyncKeyState returns nonzero when the key is down or was pressed since the last
        ' call. If the call cannot be loaded, keyOffState stays 0 and the hotkey is ignored.
        Try : keyOffState = GetAsyncKeyState(keyOffHotkey) : Catch ex As TypeLoadException : End Try ' USER32.DLL is missing or lacks it under Mono
        ' Forcing the laser off sets the off demand and clears the standby and on demands, so only
        ' one state is demanded. tmrStateTransition is then started.
        If keyOffState <> 0 And booAllowHotkeyOff Then
            frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True               ' Get the laser off quickly! 
            frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
            frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False
            tmrStateTransition.Enabled = True
        End If
        '*******************************************************************************
        'if alarmlist has been cleared, change the cursor back to the default (arrow)
        '*******************************************************************************

        If shoAlarmNum = "" And shoAlarmNum <> "0" And shoNumberOfWarnings = 0 Then
            ' The cursor is reset only when it is the help cursor, so any other cursor set
            ' elsewhere is left alone.
            If Cursor.Current Is Cursors.Help Then
                Cursor.Current = Cursors.Default
            End If
        End If
        '**********************************************************************************************************
        'deal with bespoke switch form requests from within system overview (flash out-of-date buttons, pressures etc)
        '**********************************************************************************************************

        If booSwitchFormRequest Then
            ' The flag is cleared before dispatch, so each request is handled once. The handlers
            ' called below therefore see booSwitchFormRequest as False.
            booSwitchFormRequest = False
            ' Requested forms do not all map to same-named handlers. SystemStatus opens the
            ' laser-status view and System opens the system-status view. Maintenance and
            ' InterlockStatus both open the interlock view, and LaserModules and ControllerLogs
            ' are acted on only for laser style 129.
            Select Case eRequiredForm
                Case eDisplayForms.SystemStatus
                    msmView_Display_LaserStatus_Click(eventSender, eventArgs)
                Case eDisplayForms.System
                    msmView_Display_SystemStatus_Click(eventSender, eventArgs)

                Case eDisplayForms.Parameters
                    msmView_Display_ParameterStatus_Click(eventSender, eventArgs)

                Case eDisplayForms.SystemOverview
                    msmView_Display_SystemOverview_Click(eventSender, eventArgs)

                Case eDisplayForms.ParameterEditor
                    msmView_Display_AdvancedParameterProgramming_Click(eventSender, eventArgs)

                Case eDisplayForms.ProcessCycleEditor
                    msmView_Display_ProcessCycleEditor_Click(eventSender, eventArgs)

                Case eDisplayForms.Logs
                    msmView_Display_Logs_Click(eventSender, eventArgs)

                Case eDisplayForms.Maintenance
                    msmView_Display_Maintenance_Intlk_Click(eventSender, eventArgs)

                Case eDisplayForms.PowerTest
                    msmView_Display_Maintenance_PowerTest_Click(eventSender, eventArgs)

                Case eDisplayForms.InterlockStatus
                    msmView_Display_Maintenance_Intlk_Click(eventSender, eventArgs)

                Case eDisplayForms.SoftwareVersions
                    msmView_Display_Maintenance_Software_Click(eventSender, eventArgs)

                Case eDisplayForms.CommunicationsMonitor
                    msmView_Display_Maintenance_Comms_Click(eventSender, eventArgs)

                Case eDisplayForms.MachineInterface
                    msmView_Display_Maintenance_MCIF_Click(eventSender, eventArgs)

                Case eDisplayForms.AdvancedDiagnostics
                    msmView_Display_Maintenance_AdvancedDiagnostics_Click(eventSender, eventArgs)

                Case eDisplayForms.LaserModules
                    If clsLaserSpec.byLaserStyle = 129 Then msmView_Display_LaserModules_Click(eventSender, eventArgs)

                Case eDisplayForms.ControllerLogs
                    If clsLaserSpec.byLaserStyle = 129 Then msmEventLogs_Click(eventSender, eventArgs)
            End Select
        End If
        '******************************************************
        'now handle mode switching (standby or start-up)
        '******************************************************

        If booSwitchParameterModeRequest Then
            ' Parameter-mode requests are one-shot in the same way. Only Sets and Cycles are acted
            ' on, and any other value just clears the request.
            booSwitchParameterModeRequest = False
            Select Case eRequiredParameterMode
                Case eParameterModes.Sets
                    msmMode_ParameterMode_ParameterSets_Click(eventSender, eventArgs)
                Case eParameterModes.Cycles
                    msmMode_ParameterMode_ProcessCycles_Click(eventSender, eventArgs)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Disables itself on its first tick, so once started it stays enabled for exactly one
    ''' interval.
    ''' </summary>
    Private Sub tmrUpdateDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateDelay.Tick
        tmrUpdateDelay.Enabled = False
    End Sub

    ''' <summary>
    ''' Close runs the form's normal closing events rather than ending the process directly.
    ''' </summary>
    Private Sub msmFile_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmFile_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Serves both the parameter-status and process-cycles menu items. The form is chosen from the
    ''' laser server's actual processing mode, not from which item was clicked. In Advanced mode the
    ''' processing-mode demand is set to match, the form goes into the overview panel, and
    ''' Parameters is recorded in eRequiredForm.
    ''' </summary>
    Private Sub msmView_Display_ParameterStatus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles msmView_Display_ParameterStatus.Click, msmView_Display_ProcessCycles.Click
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                If frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = ProcessingMode.ProcessCycling Then
                    clsProcessingMode.objDemand = ProcessingMode.ProcessCycling
                    ChangeOverViewPanelDisplay(New frmProcessCycles)
                    eRequiredForm = eDisplayForms.Parameters
                Else
                    clsProcessingMode.objDemand = ProcessingMode.ParameterSets
                    ChangeOverViewPanelDisplay(New frmParameterStatus)
                    eRequiredForm = eDisplayForms.Parameters
                End If

            Case eProgramDisplayModes.Basic
                'add your ***Everything*** form here thats associated with the ParameterEditing form
                Try
                    ' Any existing floating window of either kind is disposed and both menu checks
                    ' are cleared before a new window is made. Any exception here is swallowed so
                    ' that the new window is still opened.
                    If frmNewProcessCycles IsNot Nothing Then
                        frmNewProcessCycles.Dispose()
                    ElseIf frmNewProcessCycles IsNot Nothing Then
                        frmNewProcessCycles.Close()
                    End If
                    msmView_Display_ProcessCycles.Checked = False
                    If frmNewParameterStatus IsNot Nothing Then
                        frmNewParameterStatus.Dispose()
                    Else
                        If frmNewParameterStatus IsNot Nothing Then
                            frmNewParameterStatus.Close()
                        End If
                    End If
                    msmView_Display_ParameterStatus.Checked = False
                Catch
                End Try

                If frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = ProcessingMode.ProcessCycling Then
                    frmNewProcessCycles = New frmProcessCycles
                    ' Basic-mode status windows are placed against the main window's right edge,
                    ' aligned with its top.
                    frmNewProcessCycles.Left = Me.Left + Me.Width
                    frmNewProcessCycles.Top = Me.Top
                    msmView_Display_ProcessCycles.Checked = True
                    frmNewProcessCycles.Show()
                Else
                    frmNewParameterStatus = New frmParameterStatus
                    frmNewParameterStatus.Left = Me.Left + Me.Width
                    frmNewParameterStatus.Top = Me.Top
                    msmView_Display_ParameterStatus.Checked = True
                    frmNewParameterStatus.Show()
                End If

        End Select
    End Sub
    ''' <summary>
    ''' In Advanced mode system status goes into the overview panel, and eRequiredForm is set to
    ''' SystemOverview.
    ''' </summary>
    Private Sub msmView_Display_SystemStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmView_Display_SystemStatus.Click
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                ChangeOverViewPanelDisplay(New frmSystemStatus)
                eRequiredForm = eDisplayForms.SystemOverview

            Case eProgramDisplayModes.Basic
                ' The Checked flag decides whether this click closes or opens the window, so it
                ' must stay in step with frmNewSystemStatus for the toggle to work.
                If msmView_Display_SystemStatus.Checked Then
                    msmView_Display_SystemStatus.Checked = False
                    frmNewSystemStatus.Dispose()
                Else
                    frmNewSystemStatus = New frmSystemStatus
                    frmNewSystemStatus.Left = Me.Left + Me.Width
                    frmNewSystemStatus.Top = Me.Top
                    msmView_Display_SystemStatus.Checked = True
                    frmNewSystemStatus.Show()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' The overview uses the main view panel in Advanced mode. In Basic mode its window opens below
    ''' the main window, at Top plus Height.
    ''' </summary>
    Private Sub msmView_Display_SystemOverview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmView_Display_SystemOverview.Click
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                ChangeMainViewPanelDisplay(New frmSystemOverView)

            Case eProgramDisplayModes.Basic
                If msmView_Display_SystemOverview.Checked Then
                    msmView_Display_SystemOverview.Checked = False
                    frmNewSystemOverview.Dispose()
                Else
                    frmNewSystemOverview = New frmSystemOverView
                    frmNewSystemOverview.Left = Me.Left
                    frmNewSystemOverview.Top = Me.Top + Me.Height
                    msmView_Display_SystemOverview.Checked = True
                    frmNewSystemOverview.Show()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Needs Programmer access. booLibraryShapesSupported chooses between the current and the older
    ''' editor form. Each has its own field but they share one menu item, so Checked refers to
    ''' whichever editor was opened.
    ''' </summary>
    Private Sub msmView_Display_AdvancedParameterProgramming_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmView_Display_AdvancedParameterProgramming.Click
        If NoPermisionAtThisAccessLevel(eAccessLevels.Programmer, Me) Then Exit Sub ' If not Programmer access then exit
        If clsLaserSpec.booLibraryShapesSupported Then
            Select Case eProgramDisplayMode
                Case eProgramDisplayModes.Advanced
                    ChangeMainViewPanelDisplay(New frmParameterEditor)

                Case eProgramDisplayModes.Basic
                    If msmView_Display_AdvancedParameterProgramming.Checked Then
                        msmView_Display_AdvancedParameterProgramming.Checked = False
                        frmNewParameterEditor.Dispose()
                    Else
                        frmNewParameterEditor = New frmParameterEditor
                        frmNewParameterEditor.Left = Me.Left
                        frmNewParameterEditor.Top = Me.Top + Me.Height
                        msmView_Display_AdvancedParameterProgramming.Checked = True

                        frmNewParameterEditor.Show()
                    End If
            End Select
        Else            'library shapes not supported so use older interface
            Select Case eProgramDisplayMode
                Case eProgramDisplayModes.Advanced
                    ChangeMainViewPanelDisplay(New frmOldParameterEditor)

                Case eProgramDisplayModes.Basic
                    If msmView_Display_AdvancedParameterProgramming.Checked Then
                        msmView_Display_AdvancedParameterProgramming.Checked = False
                        frmNewOldParameterEditor.Dispose()
                    Else
                        frmNewOldParameterEditor = New frmOldParameterEditor
                        frmNewOldParameterEditor.Left = Me.Left
                        frmNewOldParameterEditor.Top = Me.Top + Me.Height
                        msmView_Display_AdvancedParameterProgramming.Checked = True
                        frmNewOldParameterEditor.Show()
                    End If
            End Select
        End If
    End Sub

    Private Sub msmView_Display_ProcessCycleEditor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmView_Display_ProcessCycleEditor.Click
        ' Needs Programmer access, as for the parameter editor.
        If NoPermisionAtThisAccessLevel(eAccessLevels.Programmer, Me) Then Exit Sub 'If not Programmer access then exit

        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                ChangeMainViewPanelDisplay(New frmProcessCycleEditor)

            Case eProgramDisplayModes.Basic
                If msmView_Display_ProcessCycleEditor.Checked Then
                    msmView_Display_ProcessCycleEditor.Checked = False
                    frmNewProcessCycleEditor.Dispose()
                Else
                    frmNewProcessCycleEditor = New frmProcessCycleEditor
                    frmNewProcessCycleEditor.Left = Me.Left
                    ' Unlike the other Basic-mode windows, this one is offset by
                    ' BasicModeDisplayHeight rather than by the main window's height.
                    frmNewProcessCycleEditor.Top = Me.Top + BasicModeDisplayHeight
                    msmView_Display_ProcessCycleEditor.Checked = True
                    frmNewProcessCycleEditor.Show()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Uses the same toggle pattern as the other views, but needs Maintenance access first.
    ''' </summary>
    Private Sub msmView_Display_Logs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles msmView_Display_Logs.Click
        'this sub is called by a menu selection.
        'also, set appropriate menu item to show the menu item is checked

        If NoPermisionAtThisAccessLevel(eAccessLevels.Maintenance, Me) Then Exit Sub 'If not Maintenance access then exit
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                ChangeMainViewPanelDisplay(New frmLogs)

            Case eProgramDisplayModes.Basic
                If msmView_Display_Logs.Checked Then
                    msmView_Display_Logs.Checked = False
                    frmNewLogs.Dispose()
                Else
                    frmNewLogs = New frmLogs
                    frmNewLogs.Left = Me.Left
                    frmNewLogs.Top = Me.Top + Me.Height
                    msmView_Display_Logs.Checked = True
                    frmNewLogs.Show()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Power test sits behind its own password prompt on top of the access level. Once accepted,
    ''' powPassAccepted stays True and later clicks skip the prompt, while a wrong entry or Cancel
    ''' sets it False and nothing opens.
    ''' </summary>
    Private Sub msmView_Display_Maintenance_PowerTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles msmView_Display_Maintenance_PowerTest.Click
        Dim frmPasswordCheck As New frmPassword
        If Not powPassAccepted Then
            frmPasswordCheck.ShowDialog(Me)
            If frmPasswordCheck.DialogResult = Windows.Forms.DialogResult.OK Then
                'Match password
                If frmPasswordCheck.txtPassword.Text = "LaserTest" Then
                    powPassAccepted = True
                    ' The entered text is cleared once the password matches, before the dialog is
                    ' disposed.
                    frmPasswordCheck.txtPassword.Text = ""
                Else
                    powPassAccepted = False
                    Windows.Forms.MessageBox.Show(rs_frmSysTray_Password_is_not_correct)
                End If
            Else
                'Cancel button pressed
                powPassAccepted = False
            End If
        End If
        ' The dialog is disposed on every path, including when it was never shown because the
        ' password was already accepted.
        frmPasswordCheck.Dispose()
        If powPassAccepted Then
            Select Case eProgramDisplayMode

                Case eProgramDisplayModes.Advanced
                    ChangeMainViewPanelDisplay(New frmPowerTest_New)
                    ' The menu check is set here only when a form-switch request is still flagged
                    ' at the time of the call.
                    If booSwitchFormRequest Then msmView_Display_Maintenance_PowerTest.Checked = True


                Case eProgramDisplayModes.Basic
                    If msmView_Display_Maintenance_PowerTest.Checked Then
                        msmView_Display_Maintenance_PowerTest.Checked = False
                        frmNewPowerTest.Dispose()
                    Else
                        frmNewPowerTest = New frmPowerTest_New
                        frmNewPowerTest.Left = Me.Left
                        frmNewPowerTest.Top = Me.Top + Me.Height
                        msmView_Display_Maintenance_PowerTest.Checked = True
                        frmNewPowerTest.Show()
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Reached both from the menu and from Maintenance or InterlockStatus requests in the display
    ''' timer.
    ''' </summary>
    Private Sub msmView_Display_Maintenance_Intlk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles msmView_Display_Maintenance_Intlk.Click
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                ChangeMainViewPanelDisplay(New frmInterlockStatus)
                If booSwitchFormRequest Then msmView_Display_Maintenance_Intlk.Checked = True
            Case eProgramDisplayModes.Basic
                If msmView_Display_Maintenance_Intlk.Checked Then
                    msmView_Display_Maintenance_Intlk.Checked = False
                    frmNewInterlockStatus.Dispose()
                Else

                    frmNewInterlockStatus = New frmInterlockStatus
                    frmNewInterlockStatus.Left = Me.Left
                    frmNewInterlockStatus.Top = Me.Top + Me.Height
                    msmView_Display_Maintenance_Intlk.Checked = True

                    frmNewInterlockStatus.Show()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Follows the same Advanced-panel or Basic-toggle pattern, with no access check.
    ''' </summary>
    Private Sub msmView_Display_Maintenance_Software_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles msmView_Display_Maintenance_Software.Click
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                ChangeMainViewPanelDisplay(New frmSoftwareVersions)
                If booSwitchFormRequest Then msmView_Display_Maintenance_Software.Checked = True


            Case eProgramDisplayModes.Basic
                If msmView_Display_Maintenance_Software.Checked Then
                    msmView_Display_Maintenance_Software.Checked = False
                    frmNewSoftwareVersions.Dispose()
                Else
                    frmNewSoftwareVersions = New frmSoftwareVersions
                    frmNewSoftwareVersions.Left = Me.Left
                    frmNewSoftwareVersions.Top = Me.Top + Me.Height
                    msmView_Display_Maintenance_Software.Checked = True

                    frmNewSoftwareVersions.Show()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Comms monitor view, same pattern, no access check.
    ''' </summary>
    Private Sub msmView_Display_Maintenance_Comms_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles msmView_Display_Maintenance_Comms.Click
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                ChangeMainViewPanelDisplay(New frmCommsMonitor)
                If booSwitchFormRequest Then msmView_Display_Maintenance_Comms.Checked = True
            Case eProgramDisplayModes.Basic
                If msmView_Display_Maintenance_Comms.Checked Then
                    msmView_Display_Maintenance_Comms.Checked = False
                    frmNewCommsMonitor.Dispose()
                Else

                    frmNewCommsMonitor = New frmCommsMonitor
                    frmNewCommsMonitor.Left = Me.Left
                    frmNewCommsMonitor.Top = Me.Top + Me.Height
                    msmView_Display_Maintenance_Comms.Checked = True
                    frmNewCommsMonitor.Show()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The floating window uses the field frmNewMCIFTest, which the Checked toggle must stay paired
    ''' with.
    ''' </summary>
    Private Sub msmView_Display_Maintenance_MCIF_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles msmView_Display_Maintenance_MCIF.Click
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                ChangeMainViewPanelDisplay(New frmMCIF)
                If booSwitchFormRequest Then msmView_Display_Maintenance_MCIF.Checked = True


            Case eProgramDisplayModes.Basic
                If msmView_Display_Maintenance_MCIF.Checked Then
                    msmView_Display_Maintenance_MCIF.Checked = False
                    frmNewMCIFTest.Dispose()
                Else

                    frmNewMCIFTest = New frmMCIF
                    frmNewMCIFTest.Left = Me.Left
                    frmNewMCIFTest.Top = Me.Top + Me.Height
                    msmView_Display_Maintenance_MCIF.Checked = True
                    frmNewMCIFTest.Show()
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Advanced diagnostics follows the same pattern and needs no access level.
    ''' </summary>
    Private Sub msmView_Display_Maintenance_AdvancedDiagnostics_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles msmView_Display_Maintenance_AdvancedDiagnostics.Click
        'this sub is called by a menu selection.
        'also, set appropriate menu item to show the menu item is checked

        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                ChangeMainViewPanelDisplay(New frmAdvancedDiagnostics)
                If booSwitchFormRequest Then msmView_Display_Maintenance_AdvancedDiagnostics.Checked = True
            Case eProgramDisplayModes.Basic
                If msmView_Display_Maintenance_AdvancedDiagnostics.Checked Then
                    msmView_Display_Maintenance_AdvancedDiagnostics.Checked = False
                    frmNewAdvancedDiagnostics.Dispose()
                Else

                    frmNewAdvancedDiagnostics = New frmAdvancedDiagnostics
                    frmNewAdvancedDiagnostics.Left = Me.Left
                    frmNewAdvancedDiagnostics.Top = Me.Top + Me.Height
                    msmView_Display_Maintenance_AdvancedDiagnostics.Checked = True
                    frmNewAdvancedDiagnostics.Show()
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Each access-level item passes a level, the matching password field and a numeric code to
    ''' ChangeAccessLevel. Locked passes the literal 0 as its level.
    ''' </summary>
    Private Sub msmConfiguration_AccessLevel_Locked_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles msmConfiguration_AccessLevel_Locked.Click
        ChangeAccessLevel(0, strLockoutPassword, 105)
    End Sub

    Private Sub msmConfiguration_AccessLevel_Maintenance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles msmConfiguration_AccessLevel_Maintenance.Click
        ChangeAccessLevel(eAccessLevels.Maintenance, strMaintenancePassword, 108)
    End Sub

    Private Sub msmConfiguration_AccessLevel_Programmer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles msmConfiguration_AccessLevel_Programmer.Click
        ChangeAccessLevel(eAccessLevels.Programmer, strProgrammerPassword, 107)
    End Sub

    Private Sub msmConfiguration_AccessLevel_Operator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles msmConfiguration_AccessLevel_Operator.Click
        ChangeAccessLevel(eAccessLevels.Operator, strOperatorPassword, 106)
    End Sub

    ''' <summary>
    ''' Needs Programmer access, and returns at once if the laser already reports parameter-sets
    ''' mode.
    ''' </summary>
    Private Sub msmMode_ParameterMode_ParameterSets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles msmMode_ParameterMode_ParameterSets.Click
        If NoPermisionAtThisAccessLevel(eAccessLevels.Programmer, Me) Then Exit Sub ' If not Programmer access then exit

        If frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = ProcessingMode.ParameterSets Then Exit Sub          'If already selected then exit

        ' Local demand, the server's actual value and the server demand are written in this order
        ' before the update delay timer is restarted.
        clsProcessingMode.objDemand = ProcessingMode.ParameterSets
        ' Writing the opposite mode into varActual means a ParameterSets reading can appear only
        ' after it is reported again. It also keeps the early exit above from blocking a second
        ' click before then.
        frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = ProcessingMode.ProcessCycling 'clear status bit so we can tell when


        frmStart.LaserServerConnection.LaserData.intProcessingMode.varDemand = ProcessingMode.ParameterSets

        'Start the Update Delay Timer
        RestartUpdateDelayTimer()

        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                ChangeOverViewPanelDisplay(New frmParameterStatus)
            Case eProgramDisplayModes.Basic
                ' If the item is already checked and a window field exists, the check is cleared,
                ' and a new window is created and shown only if the old one was disposed. If the
                ' field is Nothing, a window sized to BasicModeDisplayWidth and
                ' BasicModeDisplayHeight opens below the main window.
                If msmMode_ParameterMode_ParameterSets.Checked Then
                    If frmNewParameterStatus IsNot Nothing Then
                        msmMode_ParameterMode_ParameterSets.Checked = False
                        If frmNewParameterStatus.IsDisposed Then
                            frmNewParameterStatus = New frmParameterStatus
                            frmNewParameterStatus.Show()
                        End If

                    Else
                        frmNewParameterStatus = New frmParameterStatus
                        frmNewParameterStatus.Left = Me.Left
                        frmNewParameterStatus.Top = Me.Top + Me.Height
                        frmNewParameterStatus.Width = BasicModeDisplayWidth
                        frmNewParameterStatus.Height = BasicModeDisplayHeight
                        frmNewParameterStatus.Show()
                    End If
                Else
                    ' A missing window is created below the main window. A replacement for a
                    ' disposed one keeps its default position.
                    If frmNewParameterStatus Is Nothing Then
                        frmNewParameterStatus = New frmParameterStatus
                        frmNewParameterStatus.Left = Me.Left
                        frmNewParameterStatus.Top = Me.Top + Me.Height
                    ElseIf frmNewParameterStatus.IsDisposed Then
                        frmNewParameterStatus = New frmParameterStatus
                    End If
                    frmNewParameterStatus.Show()
                    msmMode_ParameterMode_ParameterSets.Checked = True
                    If frmNewProcessCycles IsNot Nothing Then
                        ' Only one of the two parameter windows stays open. The field keeps its
                        ' reference after Dispose, so IsNot Nothing tests elsewhere in this file
                        ' still see it.
                        frmNewProcessCycles.Dispose()
                    End If
                End If
        End Select

        ' This is set on every path that gets past the early exits, that is, whenever the
        ' processing-mode demand has been changed.
        booLaserStatusDataHasChanged = True
    End Sub

End Class
