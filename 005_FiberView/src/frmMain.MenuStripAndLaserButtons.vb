' Implements the main form's menu strip and laser control buttons. Most handlers first check the
' user's access level through NoPermisionAtThisAccessLevel, then write demand values into
' frmStart.LaserServerConnection.LaserData and raise booLaserStatusDataHasChanged. The off,
' standby and on buttons also start tmrStateTransition so the requested state change is followed
' up. UpdateMenuStrip works in the opposite direction: it reads the actual laser state, access
' level, display settings and the lifetimes of child windows back into check marks, visibility and
' enabled states. Window handlers behave differently by display mode, placing forms in panels in
' Advanced mode and showing them as free windows below the main form in Basic mode.
Option Strict Off
Option Explicit On

Imports System
Imports System.Management
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Threading
Imports FLCONST2.LaserConstants
Imports eAccessLevel = FiberView.modAppDefs.eAccessLevels
Imports PRIRIVIK
Imports FiberView.My.Resources.FiberViewResource


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Menu Strip"
    ''' <summary>
    ''' Requests process-cycle mode, which needs Programmer access. The demand is written to both
    ''' clsProcessingMode and LaserData, and in Basic mode the separate process-cycles window is
    ''' toggled.
    ''' </summary>
    Private Sub msmMode_ParameterMode_ProcessCycles_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmMode_ParameterMode_ProcessCycles.Click
        If NoPermisionAtThisAccessLevel(eAccessLevel.Programmer, Me) Then Exit Sub

        ' If the laser already reports process-cycle mode, the handler does nothing. Repeated
        ' clicks therefore neither rewrite the demand nor create windows.
        If frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = FLCONST2.LaserConstants.ProcessingMode.ProcessCyclesMode Then
            Exit Sub
        End If
        clsProcessingMode.objDemand = FLCONST2.LaserConstants.ProcessingMode.ProcessCyclesMode
        frmStart.LaserServerConnection.LaserData.intProcessingMode.varDemand = FLCONST2.LaserConstants.ProcessingMode.ProcessCyclesMode
        ' Actual is set back to ParameterMode so that actual and demand differ until the laser
        ' reports the new mode.
        frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = FLCONST2.LaserConstants.ProcessingMode.ParameterMode

        ' UpdateMenuStrip skips its mode re-sync whenever tmrUpdateDelay is enabled, so this
        ' timer's state decides when the menu may follow the laser's actual mode again.
        RestartUpdateDelayTimer()

        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                ' In Advanced mode, each click hands a newly created frmProcessCycles to the
                ' overview panel.
                ChangeOverViewPanelDisplay(New frmProcessCycles)
            Case eProgramDisplayModes.Basic
                ' In Basic mode the check mark works as a toggle. When it is checked, it is
                ' cleared; a disposed window is recreated and shown again, but a live window is
                ' left as it is.
                If msmMode_ParameterMode_ProcessCycles.Checked = True Then
                    If Not frmNewProcessCycles Is Nothing Then
                        msmMode_ParameterMode_ProcessCycles.Checked = False
                        If frmNewProcessCycles.IsDisposed = True Then
                            frmNewProcessCycles = New frmProcessCycles
                            frmNewProcessCycles.Show()
                        End If
                    End If
                Else
                    ' A window created for the first time is placed directly below the main form.
                    ' A window recreated after disposal keeps its default position.
                    If frmNewProcessCycles Is Nothing Then
                        frmNewProcessCycles = New frmProcessCycles
                        frmNewProcessCycles.Left = Me.Left
                        frmNewProcessCycles.top = Me.Top + Me.Height
                    ElseIf frmNewProcessCycles.IsDisposed = True Then
                        frmNewProcessCycles = New frmProcessCycles
                    End If
                    frmNewProcessCycles.Show()
                    msmMode_ParameterMode_ProcessCycles.Checked = True
                    ' Once the process-cycles window is shown, the parameter status window is
                    ' disposed. Any exception from Dispose is ignored.
                    Try
                        If Not frmNewParameterStatus Is Nothing Then frmNewParameterStatus.Dispose()
                    Catch ex As Exception
                    End Try
                End If
        End Select

        ' Every handler here sets this shared flag after changing laser data or mode demands.
        booLaserStatusDataHasChanged = True
    End Sub

    ''' <summary>
    ''' Handles the Click event of the msmView_Display_LaserModules menu item.
    ''' </summary>
    Public Sub msmView_Display_LaserModules_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmView_Display_LaserModules.Click
        ' Requires Maintenance access and always works on the one frmNewLaserModules instance. In
        ' Advanced mode that instance is made borderless and put in the main view panel, with its
        ' dock button reading Undock. In Basic mode it is hidden or shown as a sizable window
        ' below the main form, with the dock button hidden.
        If NoPermisionAtThisAccessLevel(eAccessLevel.Maintenance, Me) Then Exit Sub

        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                With frmNewLaserModules
                    .FormBorderStyle = Windows.Forms.FormBorderStyle.None
                    .WindowState = FormWindowState.Normal
                    .tsDock.Text = rs_Undock
                End With
                ChangeMainViewPanelDisplay(frmNewLaserModules)
            Case eProgramDisplayModes.Basic
                If msmView_Display_LaserModules.Checked = True Then
                    msmView_Display_LaserModules.Checked = False
                    frmNewLaserModules.Hide()
                Else
                    With frmNewLaserModules
                        .FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
                        .WindowState = FormWindowState.Normal
                        .tsDock.Visible = False
                        .Left = Me.Left
                        .top = Me.Top + Me.Height
                    End With
                    msmView_Display_LaserModules.Checked = True
                    frmNewLaserModules.Show()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Only the remote-control demand is cleared here. The Local and Remote check marks are set
    ''' later by UpdateMenuStrip from booRemoteControlOn, not from this demand.
    ''' </summary>
    Private Sub msmMode_ControlMode_Local_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmMode_ControlMode_Local.Click
        If NoPermisionAtThisAccessLevel(eAccessLevel.Operator, Me) Then Exit Sub

        frmStart.LaserServerConnection.LaserData.booRemoteControlOn.varDemand = False
        booLaserStatusDataHasChanged = True
    End Sub

    Private Sub msmMode_ControlMode_Remote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmMode_ControlMode_Remote.Click
        If NoPermisionAtThisAccessLevel(eAccessLevel.Operator, Me) Then Exit Sub
        ' Sets the remote-control demand. Like the Local handler, it leaves the check marks to
        ' UpdateMenuStrip.
        frmStart.LaserServerConnection.LaserData.booRemoteControlOn.varDemand = True
        booLaserStatusDataHasChanged = True
    End Sub

    Private Sub msmConfiguration_Laser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmConfiguration_Laser.Click

        ' This item has no access-level check. Each click opens a new non-modal settings window
        ' after the shutter-status flag is raised.
        shutterControl.boolShutterStatusChanged = True ' telling delay timer to redisplay shutter status
        Dim f As New frmLaserSettings
        f.Show()
    End Sub

    ''' <summary>
    ''' Handles the Click event of the msmCommunications menu item.
    ''' </summary>
    Private Sub msmCommunications_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmCommunications.Click
        If NoPermisionAtThisAccessLevel(eAccessLevel.Maintenance, Me) Then Exit Sub

        ' The connection dialog is modal, so this handler returns only after the dialog closes.
        Dim f As New frmLaserConnection

        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens frmFibreViewSettings
    ''' </summary>
    Private Sub msmTools_Options_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmTools_Options.Click

        If NoPermisionAtThisAccessLevel(eAccessLevel.Maintenance, Me) Then Exit Sub

        ' Requires Maintenance access. The settings dialog is shown modally.
        Dim f As New frmFibreViewSettings

        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Handles the Click event of the msmTools_SafeModeRecovery menu item.
    ''' </summary>
    Private Sub msmTools_SafeModeRecovery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmTools_SafeModeRecovery.Click
        ' Recovery runs only in standby. When shutterControl reports a shutter fitted, the user
        ' must press OK on the warning first, and Cancel aborts. Outside standby, only an
        ' information message is shown.
        Dim f As frmSafeModeRecovery

        If NoPermisionAtThisAccessLevel(eAccessLevel.Maintenance, Me) Then Exit Sub

        If booLaserInStandby Then
            If shutterControl.booShutterFitted = True Then
                If MessageBox.Show(rs_ShutterDetectedSafeMode, rs_ShutterWarning, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.OK Then
                    f = New frmSafeModeRecovery()
                    f.ShowDialog()
                End If
            Else
                f = New frmSafeModeRecovery()
                f.ShowDialog()
            End If
        Else
            MessageBox.Show(rs_frmMain_The_Laser_must_be_in_Standby_to_run_the_Safe_Mode_recovery_utility_, rs_frmMain_Not_in_Standby, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Handles the Click event of the msmTools_ScanHeadInterface menu item.
    ''' </summary>
    Private Sub msmTools_ScanHeadInterface_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmTools_ScanHeadInterface.Click
        ' Runs the same routine as the scanner toolbar button, including its Programmer access
        ' check.
        RunSHUIProcess()
    End Sub

    ''' <summary>
    ''' Requires Programmer access. Running instances are found by process name and brought to the
    ''' front. The executable is launched from the Program Files folder only when no instance is
    ''' running and the remoting channel is not flagged as unregistered. Every exception in this
    ''' block is swallowed, so failures are silent.
    ''' </summary>
    Private Sub msmTools_ProcessVision_Click(ByVal Sender As Object, ByVal eventargs As EventArgs) Handles msmTools_ProcessVision.Click
        Dim booAppStarted As Boolean
        Dim bytResultCode As Byte
        If NoPermisionAtThisAccessLevel(eAccessLevel.Programmer, Me) Then Exit Sub

        booAppStarted = False

        bytResultCode = 9
        Try
            For Each clsProcess As Process In Process.GetProcessesByName("Process Vision")
                booAppStarted = True
                AppActivate("Process Vision")
            Next
            ' The remoting object is shared with RunSHUIProcess. Whichever handler runs first
            ' creates and opens it, and later calls reuse it.
            If remotingControl Is Nothing Then
                remotingControl = New LaserControlByRemoting()
                remotingControl.OpenRemoting()
                remotingControl.remotingChannelUnreg = False
            End If
            If Not remotingControl Is Nothing Then
                ' Straight after creation, remotingChannelUnreg is False, so a new remoting object
                ' with no running instance leads to a launch. Either condition being True skips
                ' the launch.
                If remotingControl.remotingChannelUnreg Or booAppStarted Then
                    'don't need process app
                Else
                    Dim strApp As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\MELRADEX Lasers\Process Vision\Process Vision.exe"

                    ' A missing executable only produces an information message. It is not treated
                    ' as an error.
                    If FileIO.FileSystem.FileExists(strApp) Then
                        Dim objCalibrateCCD As New Process
                        objCalibrateCCD.StartInfo.FileName = strApp
                        objCalibrateCCD.Start()
                        AppActivate("Process Vision")
                    Else
                        MessageBox.Show(rs_the_process_vision_application_is_not_installed & "...", "Process Vision", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
        Catch exp As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Handles the Click event of the msmAbout_About menu item.
    ''' </summary>
    Private Sub msmAbout_About_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmAbout_About.Click
        ' After the modal About dialog closes, the form's text colour is applied again from
        ' currentFormTextColor.
        frmAbout.ShowDialog()

        ChangeColorOfFormText(currentFormTextColor)
    End Sub

    ''' <summary>
    ''' Handles the Click event of the msmAbout_Web menu item.
    ''' </summary>
    Private Sub msmAbout_Web_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmAbout_Web.Click
        ' Requires Maintenance access. The browser is started only when the network reports as
        ' available.
        If NoPermisionAtThisAccessLevel(eAccessLevel.Maintenance, Me) Then Exit Sub

        ' With no network connection the browser is not started.
        If Not My.Computer.Network.IsAvailable Then
            MessageBox.Show(rs_unable_to_connect_to_Valdano_Web_Site, rs_No_Internet_Connection, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Try
                ' Process.Start with a web address opens it in the default browser. Any exception
                ' is shown to the user together with its message.
                System.Diagnostics.Process.Start("http://www.valdano.com")
            Catch ex As Exception
                MessageBox.Show(ex.Message & " Weblink http://www.valdano.com")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same as parameters update from laser server
    ''' </summary>
    Private Sub UpdateMenuStrip()
        ' Brings the menu in line with current data on every call. The mode block runs only when
        ' tmrUpdateDelay is stopped and the parameter-status item is checked. In that case the
        ' actual mode calls the matching click handler whose item is not yet checked.
        If tmrUpdateDelay.Enabled = False Then ' we don't want to miss any changes
            If msmView_Display_ParameterStatus.Checked = True Then
                If frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = FLCONST2.LaserConstants.ProcessingMode.ProcessCyclesMode And msmMode_ParameterMode_ProcessCycles.Checked = False Then
                    msmMode_ParameterMode_ProcessCycles_Click(msmMode_ParameterMode_ParameterSets, New EventArgs)
                End If
                If frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = FLCONST2.LaserConstants.ProcessingMode.ParameterMode And msmMode_ParameterMode_ParameterSets.Checked = False Then
                    msmMode_ParameterMode_ParameterSets_Click(msmMode_ParameterMode_ParameterSets, New EventArgs)
                End If
            End If
        End If

        ' Scanner menu items are adjusted only for laser styles below 129. Visibility is tested
        ' first, so items change only on a transition. The toolbar button and its separator are
        ' shown only in Advanced mode, but are always hidden when no scanner is fitted.
        If clsLaserSpec.byLaserStyle < 129 Then
            If booScannerFitted = True Then
                If msmTools_ScanHeadInterface.Visible = False Then
                    msmTools_ScanHeadInterface.Visible = True
                    tssScanHeadInterface.Visible = True
                    If eProgramDisplayMode = eProgramDisplayModes.Advanced Then
                        tsmbtnScanner.Visible = True
                        ToolStripSeparatorScanner.Visible = True
                    End If
                End If
            Else
                If msmTools_ScanHeadInterface.Visible = True Or tsmbtnScanner.Visible = True Then
                    msmTools_ScanHeadInterface.Visible = False
                    tssScanHeadInterface.Visible = False
                    tsmbtnScanner.Visible = False
                    ToolStripSeparatorScanner.Visible = False
                End If
            End If
        End If

        ' A demand that was never set takes its value from the actual value, so both sides start
        ' aligned.
        If clsProcessingMode.objDemand = Nothing And clsProcessingMode.objActual <> Nothing Then
            clsProcessingMode.objDemand = clsProcessingMode.objActual
        End If
        ' has to change both so will register change each time
        If frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = FLCONST2.LaserConstants.ProcessingMode.ProcessCyclesMode Then
            msmMode_ParameterMode_ParameterSets.Checked = False
            msmMode_ParameterMode_ProcessCycles.Checked = True
        Else
            msmMode_ParameterMode_ParameterSets.Checked = True
            msmMode_ParameterMode_ProcessCycles.Checked = False
        End If

        ' The Local and Remote items are always set as an opposite pair from booRemoteControlOn.
        If booRemoteControlOn Then ' True means lsc control
            msmMode_ControlMode_Local.Checked = False
            msmMode_ControlMode_Remote.Checked = True
        Else
            msmMode_ControlMode_Local.Checked = True
            msmMode_ControlMode_Remote.Checked = False
        End If

        ' The access-level check marks are rebuilt only when the level differs from
        ' shoPrevAccessLevel. For example, moving from 1 to 3 clears all four, checks Maintenance
        ' and stores 3, so the next call skips this block. A level outside 0 to 3 leaves all four
        ' unchecked.
        If shoCurrentAccessLevel <> shoPrevAccessLevel Then
            msmConfiguration_AccessLevel_Locked.Checked = False
            msmConfiguration_AccessLevel_Operator.Checked = False
            msmConfiguration_AccessLevel_Programmer.Checked = False
            msmConfiguration_AccessLevel_Maintenance.Checked = False
            Select Case shoCurrentAccessLevel
                Case 0
                    msmConfiguration_AccessLevel_Locked.Checked = True
                Case 1
                    msmConfiguration_AccessLevel_Operator.Checked = True
                Case 2
                    msmConfiguration_AccessLevel_Programmer.Checked = True
                Case 3
                    msmConfiguration_AccessLevel_Maintenance.Checked = True
            End Select
            shoPrevAccessLevel = shoCurrentAccessLevel
        End If

        ' Uses the same change-detection pattern for the display value. Any string other than
        ' "Power" or "Energy" leaves both items unchecked.
        If strPreviousDataDisplay <> strDataDisplay Then
            msmView_DisplayValue_Power.Checked = False
            msmView_DisplayValue_Energy.Checked = False
            Select Case strDataDisplay
                Case "Power"
                    msmView_DisplayValue_Power.Checked = True
                Case "Energy"
                    msmView_DisplayValue_Energy.Checked = True
            End Select
            strPreviousDataDisplay = strDataDisplay
        End If

        ' Only laser style 130 shows the resolution menus and tsTempCompConfig. The decimal-place
        ' strings only ever set a check mark, "0" or "1" for watts and "2" or "3" for joules;
        ' other values change nothing, and the other item is not cleared here.
        If clsLaserSpec.byLaserStyle = 130 Then
            msmView_PowerResolution.Visible = True
            msmView_EnergyResolution.Visible = True
            Select Case strWattsDisplayDecimalPlace
                Case "0"
                    msmView_NoDecimalPlaces.Checked = True
                Case "1"
                    msmView_DecimalPlaces.Checked = True
            End Select

            Select Case strJoulesDisplayDecimalPlace
                Case "2"
                    msmView_Display2DecimalPlaces.Checked = True
                Case "3"
                    msmView_Display3DecimalPlaces.Checked = True
            End Select

            tsTempCompConfig.Visible = True
        Else
            msmView_PowerResolution.Visible = False
            msmView_EnergyResolution.Visible = False
            tsTempCompConfig.Visible = False
        End If

        ' Safe-mode recovery is disabled only when a parameter set is active and its shape library
        ' is Single_Sector_Pulse. For example, active set 4 using that output mode disables the
        ' item, while active set 0 always enables it.
        If clsActiveSet.objActual = 0 Or clsParameterSetData(clsActiveSet.objActual).clsShapeLibraryID.objActual <> OutputMode.Single_Sector_Pulse Then
            msmTools_SafeModeRecovery.Enabled = True
        Else
            msmTools_SafeModeRecovery.Enabled = False
        End If

        ' The maintenance views are enabled only at access level 3.
        If shoCurrentAccessLevel = 3 Then
            msmView_Display_Maintenance.Enabled = True
        Else
            msmView_Display_Maintenance.Enabled = False
        End If

        ' In Basic mode, each view item's check mark shows whether its window variable holds a
        ' live form, meaning not Nothing and not disposed. Only the item for the current actual
        ' processing mode is updated, and the other is left as it was.
        If eProgramDisplayMode = eProgramDisplayModes.Basic Then
            msmView_Display_SystemStatus.Visible = True
            msmView_Display_ParameterStatus.Visible = True
            msmView_Display_ParameterStatus.Visible = True

            If frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = FLCONST2.LaserConstants.ProcessingMode.ProcessCyclesMode Then
                If frmNewProcessCycles Is Nothing = True OrElse frmNewProcessCycles.IsDisposed = True Then
                    msmView_Display_ProcessCycles.Checked = False
                Else
                    msmView_Display_ProcessCycles.Checked = True
                End If
            Else
                If frmNewParameterStatus Is Nothing = True OrElse frmNewParameterStatus.IsDisposed = True Then
                    msmView_Display_ParameterStatus.Checked = False
                Else
                    msmView_Display_ParameterStatus.Checked = True
                End If
            End If
            If frmNewLaserStatus Is Nothing = True OrElse frmNewLaserStatus.IsDisposed = True Then
                msmView_Display_LaserStatus.Checked = False
            Else
                msmView_Display_LaserStatus.Checked = True
            End If

            If frmNewSystemStatus Is Nothing = True OrElse frmNewSystemStatus.IsDisposed = True Then
                msmView_Display_SystemStatus.Checked = False
            Else
                msmView_Display_SystemStatus.Checked = True
            End If

            If frmNewSystemOverview Is Nothing = True OrElse frmNewSystemOverview.IsDisposed = True Then
                msmView_Display_SystemOverview.Checked = False
            Else
                msmView_Display_SystemOverview.Checked = True
            End If
            ' Advanced parameter programming is checked when either the new or the old parameter
            ' editor window is live.
            If (frmNewParameterEditor Is Nothing = True OrElse frmNewParameterEditor.IsDisposed = True) And (frmNewOldParameterEditor Is Nothing = True OrElse frmNewOldParameterEditor.IsDisposed = True) Then
                msmView_Display_AdvancedParameterProgramming.Checked = False
            Else
                msmView_Display_AdvancedParameterProgramming.Checked = True
            End If

            If frmNewProcessCycleEditor Is Nothing = True OrElse frmNewProcessCycleEditor.IsDisposed = True Then
                msmView_Display_ProcessCycleEditor.Checked = False
            Else
                msmView_Display_ProcessCycleEditor.Checked = True
            End If
            If frmNewLogs Is Nothing = True OrElse frmNewLogs.IsDisposed = True Then
                msmView_Display_Logs.Checked = False
            Else
                msmView_Display_Logs.Checked = True
            End If
            If frmNewEventLogs Is Nothing = True OrElse frmNewEventLogs.IsDisposed = True Then
                msmEventLogs.Checked = False
            Else
                msmEventLogs.Checked = True
            End If

            If frmNewPowerTest Is Nothing = True OrElse frmNewPowerTest.IsDisposed = True Then
                msmView_Display_Maintenance_PowerTest.Checked = False
            Else
                msmView_Display_Maintenance_PowerTest.Checked = True
            End If

            If frmNewInterlockStatus Is Nothing = True OrElse frmNewInterlockStatus.IsDisposed = True Then
                msmView_Display_Maintenance_Intlk.Checked = False
            Else
                msmView_Display_Maintenance_Intlk.Checked = True
            End If

            If frmNewSoftwareVersions Is Nothing = True OrElse frmNewSoftwareVersions.IsDisposed = True Then
                msmView_Display_Maintenance_Software.Checked = False
            Else
                msmView_Display_Maintenance_Software.Checked = True
            End If

            If frmNewCommsMonitor Is Nothing = True OrElse frmNewCommsMonitor.IsDisposed = True Then
                msmView_Display_Maintenance_Comms.Checked = False
            Else
                msmView_Display_Maintenance_Comms.Checked = True
            End If

            If frmNewMCIFTest Is Nothing = True OrElse frmNewMCIFTest.IsDisposed = True Then
                msmView_Display_Maintenance_MCIF.Checked = False
            Else
                msmView_Display_Maintenance_MCIF.Checked = True
            End If

            If frmNewAdvancedDiagnostics Is Nothing = True OrElse frmNewAdvancedDiagnostics.IsDisposed = True Then
                msmView_Display_Maintenance_AdvancedDiagnostics.Checked = False
            Else
                msmView_Display_Maintenance_AdvancedDiagnostics.Checked = True
            End If


            ' Laser modules is checked only when its window is live and Application.OpenForms also
            ' contains at least one frmLaserModules.
            If frmNewLaserModules Is Nothing = True OrElse frmNewLaserModules.IsDisposed = True OrElse Application.OpenForms.OfType(Of frmLaserModules)().Any = False Then
                msmView_Display_LaserModules.Checked = False
            Else
                msmView_Display_LaserModules.Checked = True
            End If


        End If
    End Sub


    ''' <summary>
    ''' For styles 1 or 3 with no shutters fitted according to LaserData, the shutter demand is set
    ''' to 0 and the actual to 14 before the off request. The off, standby and on demands are then
    ''' written so that only off is True, and tmrStateTransition is started.
    ''' </summary>
    Public Sub tsmbtnLaserOff_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmbtnLaserOff.Click
        If NoPermisionAtThisAccessLevel(eAccessLevel.Operator, Me) Then Exit Sub

        If frmStart.LaserServerConnection.LaserData.boolShuttersFitted = False And (clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3) Then
            frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 0
            frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 14
        End If

        frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = True ' set laser off demand
        frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
        frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False

        tmrStateTransition.Enabled = True

        booLaserStatusDataHasChanged = True
        ' In simulation, fan speed and rpm are zeroed directly in LaserData.
        If booSimulatorOn Then
            frmStart.LaserServerConnection.LaserData.byFanSpeedActual = 0 ' switch fans off
            frmStart.LaserServerConnection.LaserData.byFanSpeedRpm = 0
        End If
    End Sub

    Public Sub tsmbtnLaserStandby_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmbtnLaserStandby.Click
        If NoPermisionAtThisAccessLevel(eAccessLevel.Operator, Me) Then Exit Sub

        ' For styles 1 or 3 without fitted shutters, the shutter values are written only when both
        ' byteShuttersToRemote and byteShuttersEnabled are above zero.
        If frmStart.LaserServerConnection.LaserData.boolShuttersFitted = False And (clsLaserSpec.byLaserStyle = 1 OrElse clsLaserSpec.byLaserStyle = 3) Then
            If frmStart.LaserServerConnection.LaserData.byteShuttersToRemote > 0 Then
                If frmStart.LaserServerConnection.LaserData.byteShuttersEnabled > 0 Then
                    ' Do not activate this shutter as it may kill the diodes
                    frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 14 ' turn shutters off in case in remote control
                    frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 0
                End If
            End If
        End If
        frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = False ' set laser standby demand
        frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = True
        frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = False
        ' The start button is disabled for style 129 with build configuration 0 or 3 and a laser
        ' name starting with "TC", which also resets TCStartButtonCounter. Because And evaluates
        ' every operand, strLaserName must have at least two characters whenever this line runs,
        ' or Substring(0, 2) throws.
        If clsLaserSpec.byLaserStyle = 129 And
           (clsLaserSpec.intBuildConfiguration = 3 Or clsLaserSpec.intBuildConfiguration = 0) And
           strLaserName.Substring(0, 2) = "TC" Then
            EnableStartButton = False
            TCStartButtonCounter = 0
        Else
            EnableStartButton = True
        End If
        ' Any non-zero vhpConfiguration disables the start button, whatever was decided above.
        If clsLaserSpec.vhpConfiguration <> 0 Then
            EnableStartButton = False
        End If

        tmrStateTransition.Enabled = True
        booLaserStatusDataHasChanged = True
    End Sub

    Public Sub tsmbtnLaserOn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmbtnLaserOn.Click
        If NoPermisionAtThisAccessLevel(eAccessLevel.Operator, Me) Then Exit Sub

        ' In simulation with shutters fitted and the shutter actual at 0, the user is asked to
        ' enable the shutter and no demand changes.
        If frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 0 AndAlso booSimulatorOn = True AndAlso frmStart.LaserServerConnection.LaserData.boolShuttersFitted = True Then
            MessageBox.Show("Enable Shutter before starting laser...", "Simulation Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Only the on demand ends up True. The timer then follows the transition.
        frmStart.LaserServerConnection.LaserData.booLaserOff.varDemand = False ' Set laser On demand
        frmStart.LaserServerConnection.LaserData.booLaserInStandby.varDemand = False
        frmStart.LaserServerConnection.LaserData.booLaserOn.varDemand = True
        tmrStateTransition.Enabled = True
        booLaserStatusDataHasChanged = True
    End Sub

    ''' <summary>
    ''' Which way the control source flips depends on the form's booRemoteControlOn, not on the
    ''' LaserData demand, and only the demand is written.
    ''' </summary>
    Private Sub tsmbtnControlSource_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmbtnControlSource.Click
        If NoPermisionAtThisAccessLevel(eAccessLevel.Operator, Me) Then Exit Sub

        If booRemoteControlOn = True Then
            frmStart.LaserServerConnection.LaserData.booRemoteControlOn.varDemand = False ' Set laser under local control demand
        Else
            frmStart.LaserServerConnection.LaserData.booRemoteControlOn.varDemand = True ' Set laser under fibre view control demand
        End If
        booLaserStatusDataHasChanged = True
    End Sub

    Private Sub tsmbtnDiode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmbtnDiode.Click
        If NoPermisionAtThisAccessLevel(eAccessLevel.Operator, Me) Then Exit Sub

        ' The pointing-diode demand is set to the opposite of booHeNeON, so each click requests
        ' the other state.
        If booHeNeON = True Then
            frmStart.LaserServerConnection.LaserData.PointingDiodeOn.varDemand = False
        Else
            frmStart.LaserServerConnection.LaserData.PointingDiodeOn.varDemand = True
        End If
        booLaserStatusDataHasChanged = True
    End Sub

    ''' <summary>
    ''' Used by both the scanner menu item and the scanner toolbar button, and needs Programmer
    ''' access. It follows the same find, activate, create-remoting and launch steps as the vision
    ''' handler, but does not activate the process after launching it. All exceptions are swallowed.
    ''' </summary>
    Public Sub RunSHUIProcess()
        If NoPermisionAtThisAccessLevel(eAccessLevel.Programmer, Me) Then Exit Sub

        Try
            Dim booAppStarted As Boolean = False
            For Each clsProcess As Process In Process.GetProcessesByName("SHUI")
                AppActivate("SHUI")
                booAppStarted = True
            Next
            If remotingControl Is Nothing Then
                remotingControl = New LaserControlByRemoting()
                remotingControl.OpenRemoting()
                remotingControl.remotingChannelUnreg = False
            End If
            If Not remotingControl Is Nothing Then
                If remotingControl.remotingChannelUnreg Or booAppStarted = True Then
                    'don't need process app
                Else
                    Dim strApp As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "\MELRADEX Lasers\SHUI\SHUI.exe"

                    If FileIO.FileSystem.FileExists(strApp) = True Then
                        Dim objCalibrateCCD As New Process
                        objCalibrateCCD.StartInfo.FileName = strApp
                        objCalibrateCCD.Start()
                    Else
                        MessageBox.Show(rs_the_shui_application_is_not_installed & "...", "SHUI", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
            ' The title bar is rewritten with the brand header, serial number and remoting port
            ' whenever the remoting object exists, including when the application was already
            ' running.
            If Not remotingControl Is Nothing Then
                Me.Text = BrandString.FormHeader & ", " & rs_frmScratch_labLaserSerialNumber_T & " " & clsLaserSpec.strSerialNumber & " : " & Convert.ToString(remotingControl.PortNumber)
            End If

        Catch exp As Exception
        End Try
    End Sub

#End Region
#Region "Control bar"
    Private Sub tsmbtnScanner_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmbtnScanner.Click
        RunSHUIProcess()
    End Sub

    Private Sub tsmbtnResetAlarm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmbtnResetAlarm.Click
        ' After the alarm reset, the stored shutter-open state is cleared. When shutterControl
        ' reports a shutter fitted, a close demand of 0 is sent.
        frmStart.ResetAlarm()

        shutterControl.boolShutterOpen = False ' clear any open shutter memory in laser
        If shutterControl.booShutterFitted = True Then
            frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 0 ' send a signal to the laser and close the next time around
        End If

        'moved from SetModeOfOperation as the above code reset the shutters with all the alarms
        'i.e. it shuts the shutters after every alarm reset
        If frmStart.LaserServerConnection.LaserData.boolShuttersFitted = False And (clsLaserSpec.byLaserStyle = 1 OrElse clsLaserSpec.byLaserStyle = 3) Then
            ' Not x <= 0 holds only when byteShuttersToRemote is above zero. Unlike the standby
            ' handler, byteShuttersEnabled is not checked here.
            If Not frmStart.LaserServerConnection.LaserData.byteShuttersToRemote <= 0 Then
                ' Do not activate this shutter as it may kill the diodes
                frmStart.LaserServerConnection.LaserData.intActivateShutters.varActual = 14 ' turn shutters off in case in remote control
                frmStart.LaserServerConnection.LaserData.intActivateShutters.varDemand = 0
            End If
        End If
    End Sub

#End Region

    Private Sub tsmbtnAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        frmAbout.ShowDialog()
    End Sub

End Class
