' Keeps the main form's toolstrip and status strip in step with laser state held in shared fields
' and in frmStart.LaserServerConnection.LaserData, and embeds child forms in the status, overview
' and main-view panels. The update routines only read these flags and write control properties, so
' they can be called repeatedly. Each panel routine hosts a child form as a non-top-level form
' parented to a panel, ticks the matching View menu item and tab index, then reapplies the text
' colour. ChangeAccessLevel checks a password, sets the level, persists it to the registry and may
' force the main view back to System Overview through CheckOpenFormsAccessLevel.
' KeepRollingRecordOfGraphData appends the latest power, energy, temperature and serial-rate
' samples to lists capped at 300 entries each.
Imports System.Resources
Imports System.Threading
Imports System.IO.Ports
Imports FiberView.My.Resources
Imports FLCONST2

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    ' ******************************************************************************************
    ' *  Form:    frmMain
    ' *  Date:    March 2005.
    '
    ' * Description:
    '       This form has two roles:
    '       1) It acts as the parent for the fiberview applications and displays the main menu bar.
    '       2) This app is solely for controlling the above tasks.  A background programme runs
    '           to run the lasers COMS protocol and maintain the laser database.
    ' *
    ' * Updates:
    ' *
    ' *     03/10/2007:  Removed live update of change in serial counts
    ' *
    '********************************************************************************************

#Region "Control Functions"

    ''' <summary>
    ''' Flips the front-panel lock by writing opposite Actual and Demand values, chosen by bit 0 of
    ''' PrimaryCOMSStatus. For example, PrimaryCOMSStatus = 3 has bit 0 set, so Actual becomes 255
    ''' and Demand becomes 0; with 2, bit 0 is clear and the values are reversed.
    ''' </summary>
    Private Sub tsmbtnLockout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmbtnLockout.Click

        ' ----- GET FRONT PANEL LOCKOUT STARES -----  
        If (PrimaryCOMSStatus And 1) = 0 Then
            frmStart.LaserServerConnection.LaserData.PrimaryLockState.varActual = 0
            frmStart.LaserServerConnection.LaserData.PrimaryLockState.varDemand = 255
        Else
            frmStart.LaserServerConnection.LaserData.PrimaryLockState.varActual = 255
            frmStart.LaserServerConnection.LaserData.PrimaryLockState.varDemand = 0
        End If

    End Sub

    ''' <summary>
    ''' Uses bit 1 (value 2) of PrimaryCOMSStatus. When the bit is clear, FiberView's claim is
    ''' written as Actual 0 and Demand 255. When it is set, the release is only written if
    ''' booSimulatorOn is True; otherwise the click changes nothing.
    ''' </summary>
    Private Sub tsmbtnPrimaryUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmbtnPrimaryUser.Click

        If (PrimaryCOMSStatus And 2) = 0 Then
            ' ----- SET FIBERVIEW AS THE PRIMARY COMS -----
            frmStart.LaserServerConnection.LaserData.PrimaryComsState.varActual = 0         ' FIBERVIEW = 0
            frmStart.LaserServerConnection.LaserData.PrimaryComsState.varDemand = 255       ' FIBERVIEW = 0
        Else
            If booSimulatorOn Then
                ' ----- RELEASE FIBERVIEW AS THE PRIMARY COMS -----
                frmStart.LaserServerConnection.LaserData.PrimaryComsState.varActual = 255       ' OTHER USER
                frmStart.LaserServerConnection.LaserData.PrimaryComsState.varDemand = 0         ' OTHER USER
            End If
        End If

    End Sub

#End Region

#Region "Initialisation"

    ''' <summary>
    ''' Recomputes the visibility and enabled state of the toolstrip buttons from the current
    ''' shutter, alarm, laser-state, control-source and pointing-diode flags.
    ''' </summary>
    Private Sub UpdateToolStrip()

        ' The three shutter buttons and their separator are shown or hidden together, depending
        ' only on booShutterFitted.
        If shutterControl.booShutterFitted = False Then
            tsmbtnShutterClose.Visible = False
            tsmbtnShutterEnable.Visible = False
            tsmbtnShutterOpen.Visible = False
            ToolStripSeparator1.Visible = False
        Else
            tsmbtnShutterClose.Visible = True
            tsmbtnShutterEnable.Visible = True
            tsmbtnShutterOpen.Visible = True
            ToolStripSeparator1.Visible = True
        End If

        ' Reset Alarm is enabled when an alarm number other than empty or "0" is present, or when
        ' shoNumberOfWarnings compares unequal to Nothing.
        If (shoAlarmNum <> "" And shoAlarmNum <> "0") Or shoNumberOfWarnings <> Nothing Then
            tsmbtnResetAlarm.Enabled = True
        Else
            tsmbtnResetAlarm.Enabled = False
        End If

        ' The Laser Off, Standby and On buttons are only re-evaluated while tmrStateTransition is
        ' disabled. During a transition they keep whatever enabled state they last had.
        If tmrStateTransition.Enabled = False Then
            If booLaserOFF = True Then
                tsmbtnLaserOff.Enabled = False
            Else
                tsmbtnLaserOff.Enabled = True
            End If

            If booLaserON = True Or booLaserOFF = True Then          ' After successfully sending the 'LaserStandby' command, 'LaserOff' is turned 'On' as difference between 'LaserOff' and 'Standby' button is difficult at first glance.
                tsmbtnLaserStandby.Enabled = True
            Else
                tsmbtnLaserStandby.Enabled = False
            End If

            ' Laser On can only be enabled when the laser is in standby and the actual processing
            ' mode is Pulsing; any other combination disables it below.
            If (booLaserInStandby And _
                     frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = LaserConstants.ProcessingMode.Pulsing) Then
                ' With no shutters reported as fitted and laser style 1 or 3, On depends on the
                ' shutter bytes. If any are enabled (>0), at least one must be open. For example,
                ' enabled = 2 and open = 0 disables On, while enabled = 0 enables it regardless of
                ' open.
                If frmStart.LaserServerConnection.LaserData.boolShuttersFitted = False And _
                   (clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3) Then
                    If frmStart.LaserServerConnection.LaserData.byteShuttersEnabled > 0 Then
                        If frmStart.LaserServerConnection.LaserData.byteShuttersOpen > 0 Then
                            tsmbtnLaserOn.Enabled = True
                        Else
                            tsmbtnLaserOn.Enabled = False
                        End If
                    Else
                        tsmbtnLaserOn.Enabled = True
                    End If
                Else
                    ' When EnableStartButton is False, this branch leaves tsmbtnLaserOn untouched,
                    ' so it keeps its previous state. When it is True, On is enabled for this pass
                    ' and the flag may then be cleared, so the enable happens once until the flag
                    ' is set again.
                    If EnableStartButton Then
                        tsmbtnLaserOn.Enabled = True

                        ' And does not short-circuit, so strLaserName.Substring(0, 2) runs on
                        ' every pass through here. A name shorter than two characters would throw
                        ' ArgumentOutOfRangeException.
                        If clsLaserSpec.byLaserStyle = LaserConstants.LaserStyles.Laser129_COMS_TC_HS _
                        And (clsLaserSpec.intBuildConfiguration = LaserConstants.Laser129_32_Configuration.OPO_2_ALL_8 _
                        Or clsLaserSpec.intBuildConfiguration = LaserConstants.Laser129_32_Configuration.OPO_1_IR50_8_STD) _
                        And strLaserName.Substring(0, 2) = "TC" Then
                            EnableStartButton = False
                        End If

                        If clsLaserSpec.vhpConfiguration <> LaserConstants.VHPConfiguration.None Then
                            EnableStartButton = False
                        End If
                    End If
                End If
            Else
                tsmbtnLaserOn.Enabled = False
            End If
        End If

        ' The caption is "MCIF " followed by the localised Remote or Local text, and the icon
        ' changes to match.
        If booRemoteControlOn Then
            tsmbtnControlSource.Text = "MCIF " & FiberViewResource.rs_frmMain_msmMode_ControlMode_Remote_T
            tsmbtnControlSource.Image = My.Resources.Resources.RemoteControl
        Else
            tsmbtnControlSource.Text = "MCIF " & FiberViewResource.rs_frmMain_msmMode_ControlMode_Local_T
            tsmbtnControlSource.Image = My.Resources.Resources.OperatorControl
        End If

        ' With a pointing diode fitted and local control, the button is always enabled and its
        ' icon follows booHeNeON. Under remote control it is enabled only while booHeNeON is True.
        ' With no diode fitted it is disabled and its icon is not changed.
        If clsLaserSpec.booPointingDiodeFitted Then
            If booRemoteControlOn = False Then
                tsmbtnDiode.Enabled = True
                If booHeNeON = True Then
                    tsmbtnDiode.Image = My.Resources.Resources.DiodeOnBig
                Else
                    tsmbtnDiode.Image = My.Resources.Resources.DiodeOffBig
                End If
            Else
                If booHeNeON Then
                    tsmbtnDiode.Enabled = True
                    tsmbtnDiode.Image = My.Resources.Resources.DiodeOnBig
                Else
                    tsmbtnDiode.Enabled = False
                    tsmbtnDiode.Image = My.Resources.Resources.DiodeOffBig
                End If
            End If
        Else
            tsmbtnDiode.Enabled = False
        End If

    End Sub

#End Region

#Region "Misc routines"

    ''' <summary>
    ''' Refreshes the status strip labels. Most labels are assigned only when their text differs
    ''' from the current text.
    ''' </summary>
    Private Sub UpdateStatusStrip()

        ' **** UPDATE STATUS STRIP MESSAGES *****
        If booLaserOFF = False And booAllowHotkeyOff = True Then
            ' Only the four listed hotkeys produce a hint. Any other keyOffHotkey leaves sslabInfo
            ' showing its previous text while the laser is not off.
            Select Case keyOffHotkey
                Case Keys.Space
                    If sslabInfo.Text <> FiberViewResource.rs_frmMain_Space_Bar___ALL_OFF Then
                        sslabInfo.Text = FiberViewResource.rs_frmMain_Space_Bar___ALL_OFF
                    End If
                Case Keys.Escape
                    If sslabInfo.Text <> FiberViewResource.rs_frmMain_Esc___ALL_OFF Then
                        sslabInfo.Text = FiberViewResource.rs_frmMain_Esc___ALL_OFF
                    End If
                Case Keys.F1
                    If sslabInfo.Text <> FiberViewResource.rs_frmMain_F1___ALL_OFF Then
                        sslabInfo.Text = FiberViewResource.rs_frmMain_F1___ALL_OFF
                    End If
                Case Keys.F12
                    If sslabInfo.Text <> FiberViewResource.rs_frmMain_F12___ALL_OFF Then
                        sslabInfo.Text = FiberViewResource.rs_frmMain_F12___ALL_OFF
                    End If
            End Select
        Else
            sslabInfo.Text = ""
        End If

        ' An active alarm takes precedence over warnings. With warnings only, more than one shows
        ' the generic warning-state text, while one shows WarningTexts itself; the tooltip carries
        ' WarningTexts in both cases. For example, 3 warnings show the generic text with
        ' WarningTexts in the tooltip.
        If shoAlarmNum <> "" And shoAlarmNum <> "0" Then
            sslabAlarmInfo.Text = strAlarmText & "  "
            sslabAlarmInfo.Visible = True
        ElseIf shoNumberOfWarnings <> Nothing Then

            If shoNumberOfWarnings > 1 Then
                sslabAlarmInfo.Text = FiberViewResource.rs_WarningStatePresent
            Else
                sslabAlarmInfo.Text = WarningTexts
            End If

            sslabAlarmInfo.Visible = True
            sslabAlarmInfo.ToolTipText = WarningTexts
        Else
            sslabAlarmInfo.Visible = False
            sslabAlarmInfo.Text = ""
        End If

        ' ----- SHOW TRIGGER MODE -----
        If clsParameterSetData(clsActiveSet.objActual).clsExternalTriggerEnabled.objDemand = LaserConstants.FeatureStatus.Disabled Then
            ' The local trigger label is used only when the active parameter set's
            ' external-trigger demand is Disabled; any other status shows the remote label.
            If sslabTriggerMode.Text <> FiberViewResource.rs_frmMain_TRIG_Loc Then
                sslabTriggerMode.Text = FiberViewResource.rs_frmMain_TRIG_Loc
            End If
        Else
            If sslabTriggerMode.Text <> FiberViewResource.rs_frmMain_TRIG_Rem Then
                sslabTriggerMode.Text = FiberViewResource.rs_frmMain_TRIG_Rem
            End If
        End If

        ' ----- SHOW PROCESSING MODE -----
        If frmStart.LaserServerConnection.LaserData.intProcessingMode.varActual = LaserConstants.ProcessingMode.Cycling Then
            ' Actual processing mode Cycling shows the cycles label; every other mode shows the
            ' params label.
            If sslabParameterMode.Text <> FiberViewResource.rs_frmMain_Cycles Then
                sslabParameterMode.Text = FiberViewResource.rs_frmMain_Cycles
            End If
        Else
            If sslabParameterMode.Text <> FiberViewResource.rs_frmMain_Params Then
                sslabParameterMode.Text = FiberViewResource.rs_frmMain_Params
            End If
        End If

        ' The access-level icon is redrawn when the level has changed or when
        ' booAccessLevelFORCEUPDATE is False. The flag is then set True below, so a forced redraw
        ' happens once. A level outside the four cases still updates intPreviousAccessLevel but
        ' leaves the icon unchanged.
        If shoCurrentAccessLevel <> intPreviousAccessLevel Or booAccessLevelFORCEUPDATE = False Then
            Select Case shoCurrentAccessLevel
                Case LaserConstants.AccessLevels.Lockout
                    sslabAccessLevel.Image = My.Resources.Resources.KeyLockout
                Case LaserConstants.AccessLevels.Operator
                    sslabAccessLevel.Image = My.Resources.Resources.KeyOperator
                Case LaserConstants.AccessLevels.Programmer
                    sslabAccessLevel.Image = My.Resources.Resources.KeyProgrammer
                Case LaserConstants.AccessLevels.Maintenance
                    sslabAccessLevel.Image = My.Resources.Resources.KeyMaintenance
            End Select
            intPreviousAccessLevel = shoCurrentAccessLevel
        End If

        booAccessLevelFORCEUPDATE = True

    End Sub

    ''' <summary>
    ''' Shows the password dialog modally and compares the typed text to the supplied password. On a
    ''' match, it sets the access level and event number, runs TrapEvents, persists the level and
    ''' rechecks the open main view. Cancelling changes nothing, and a mismatch only shows a
    ''' warning.
    ''' </summary>
    Private Sub ChangeAccessLevel(ByVal shoRequestedLevel As Short, ByVal strRequestedLevelPassword As String, ByVal shoChangeEventNumber As Short)

        ' ----- CREATE NEW INSTANCE OF PASSWORD FORM -----
        Dim frmPass As New frmPassword

        ' ----- DISPLAY PASSWORD FORM -----
        frmPass.ShowDialog(Me)

        If frmPass.DialogResult = Windows.Forms.DialogResult.OK Then      ' CLICKED OK
            ' ----- CHECK PASSWORD VALIDITY -----
            If frmPass.txtPassword.Text = strRequestedLevelPassword Then           ' NEW ACCESS LEVEL
                'ACCESS LEVEL CHANGED, PASSWORD CORRECT.
                'MODIFY ACCESS LEVEL AND SET EVENT NUMBER TO TRUGGER APPROPRIATE SET OF CONTROLS.
                shoCurrentAccessLevel = shoRequestedLevel
                shoEventNum = shoChangeEventNumber
                ' shoEventNum is set just before this call, so TrapEvents acts on the change event
                ' number passed in.
                TrapEvents()                                           ' MAKE CHANGES TO CONTROLS BEFORE NEXT DRAW CYCLE
                ' The level is stored per laser under the serial-number key's Config subkey, as
                ' CurrentAccessLevel.
                My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & _
                                              "\Config", "CurrentAccessLevel", shoCurrentAccessLevel)
                CheckOpenFormsAccessLevel()
            Else
                MessageBox.Show(FiberViewResource.rs_frmMain_User_access_level_has_not_been_changed_, FiberViewResource.rs_frmMain_Incorrect_Password, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here on
        ' every path.
        frmPass.Dispose()

    End Sub

    ''' <summary>
    ''' Calls the System Overview menu handler directly, with a placeholder sender and EventArgs.
    ''' Lockout and Operator always return to System Overview. Programmer returns only when the
    ''' selected tab index is above 3, which covers the logs, maintenance and modules tabs as mapped
    ''' in ChangeMainViewPanelDisplay. Maintenance keeps any view. For example, a Programmer on tab
    ''' 5 is moved to the overview.
    ''' </summary>
    Private Sub CheckOpenFormsAccessLevel()
        ' Dam this is dodgy.
        Dim objSender As Object = New Object
        Dim e As New EventArgs
        If shoCurrentAccessLevel = LaserConstants.AccessLevels.Lockout Or shoCurrentAccessLevel = LaserConstants.AccessLevels.Operator Then
            msmView_Display_SystemOverview_Click(objSender, e)
        ElseIf shoCurrentAccessLevel = LaserConstants.AccessLevels.Programmer Then
            If frmSelectMainView.GetTabPages.SelectedIndex > 3 Then
                msmView_Display_SystemOverview_Click(objSender, e)
            End If
        End If
    End Sub


#End Region

#Region "Form Display Functions"

    ''' <summary>
    ''' Builds the panel layout for the current display mode. Advanced fills the status, overview
    ''' and main-view panels with embedded forms. Basic shows only the basic status view and resizes
    ''' the main form around it.
    ''' </summary>
    Private Sub InitialisePanels()

        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                frmPanStatusView = New frmStatusViewAdvanced
                frmPanStatusView.Size = panStatusView.Size
                frmPanStatusView.Margin = New Padding(0, 0, 0, 0)
                ' TopLevel must be False before Parent is set to a control; WinForms throws an
                ' ArgumentException if a top-level form is given a control as its parent.
                frmPanStatusView.TopLevel = False
                frmPanStatusView.ShowInTaskbar = False
                frmPanStatusView.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                frmPanStatusView.Parent = panStatusView
                frmPanStatusView.Show()

                ' Display the System Status 
                frmPanOverView = New frmSystemStatus
                frmPanOverView.Size = panOverView.Size
                frmPanOverView.TopLevel = False
                frmPanOverView.ShowInTaskbar = False
                frmPanOverView.Parent = panOverView
                frmPanOverView.Show()
                msmView_Display_SystemStatus.Checked = True

                ' Display the Parameter Editor if logged in as maintenance or programmer
                If shoCurrentAccessLevel = LaserConstants.AccessLevels.Maintenance Or shoCurrentAccessLevel = LaserConstants.AccessLevels.Programmer Then
                    ' Maintenance and Programmer start on the Parameter Editor at tab 2; every
                    ' other level starts on System Overview at tab 1.
                    frmPanMainView = New frmParameterEditor
                    frmPanMainView.TopLevel = False
                    frmPanMainView.Parent = panMainView
                    frmPanMainView.Show()
                    msmView_Display_AdvancedParameterProgramming.Checked = True
                    frmSelectMainView.GetTabPages.SelectedIndex = 2
                Else    ' display the System Overview if logged in as lockout or operator
                    frmPanMainView = New frmSystemOverView
                    frmPanMainView.TopLevel = False
                    frmPanMainView.Parent = panMainView
                    frmPanMainView.Show()
                    msmView_Display_SystemOverview.Checked = True
                    frmSelectMainView.GetTabPages.SelectedIndex = 1
                End If

                ' frmNewLaserStatus is created only once, so calling InitialisePanels again reuses
                ' the existing instance.
                If frmNewLaserStatus Is Nothing Then
                    frmNewLaserStatus = New frmLaserStatus
                    frmNewLaserStatus.Show()  ' stops lag in display, showing, and resizing if not shown before the timers started.
                    frmNewLaserStatus.Hide()
                End If

            Case eProgramDisplayModes.Basic

                ' In Basic mode frmPanOverView and frmPanMainView are not assigned here.
                frmPanStatusView = New frmStatusViewBasic
                frmPanStatusView.TopLevel = False
                frmPanStatusView.ShowInTaskbar = False
                frmPanStatusView.Parent = panStatusView
                frmPanStatusView.Show()
                ' The form size is derived from the basic view size. For example, a 600x400 panel
                ' with menu, tool and status strips 24, 25 and 22 high gives a display of 620 by
                ' 511. The form is then 650 by 541, with a maximum size of 720 by 611.
                panStatusView.Size = frmStatusViewBasic.GetBasicViewSize
                BasicModeDisplayWidth = panStatusView.Width + 20
                BasicModeDisplayHeight = panStatusView.Height + msMainMenuStrip.Height + tsMainToolstrip.Height + ssMainStatusStrip.Height + 40
                Me.Width = BasicModeDisplayWidth + 30
                Me.Height = BasicModeDisplayHeight + 30
                Me.MaximumSize = New Size(BasicModeDisplayWidth + 100, BasicModeDisplayHeight + 100)
                ' The overview and main panels are collapsed to zero size and their selector
                ' panels hidden, so only the status view occupies the form.
                panOverView.Top = 0
                panOverView.Left = 0
                panOverView.Width = 0
                panOverView.Height = 0
                panMainView.Top = 0
                panMainView.Left = 0
                panMainView.Width = 0
                panMainView.Height = 0
                panSelectOverView.Visible = False
                panSelectMainView.Visible = False

        End Select

        'Sets the main form and sub form colours for either dark or light skins
        ChangeColorOfFormText(currentFormTextColor)

    End Sub 'InitialisePanels

    ''' <summary>
    ''' Replaces the overview panel's form only when the new form matches eRequiredForm. And binds
    ''' tighter than Or, so the test reads: System with frmSystemStatus, or Parameters with
    ''' frmParameterStatus or frmProcessCycles. When neither matches, the old form stays, but the
    ''' menu ticks below still follow the new form's name.
    ''' </summary>
    Private Sub ChangeOverViewPanelDisplay(ByVal frmNewForm As Form)

        ' ***** CLOSE PREVIOUS FORM *****
        If eRequiredForm = eDisplayForms.System And frmNewForm.Name = "frmSystemStatus" Or _
        (eRequiredForm = eDisplayForms.Parameters And (frmNewForm.Name = "frmParameterStatus" Or frmNewForm.Name = "frmProcessCycles")) Then
            ' The previous overview form is closed before the reference is overwritten, so only
            ' one form occupies the panel.
            frmPanOverView.Close()
            frmPanOverView = frmNewForm
            frmPanOverView.Size = panOverView.Size
            frmPanOverView.TopLevel = False
            frmPanOverView.ShowInTaskbar = False
            frmPanOverView.Parent = panOverView
            frmPanOverView.StartPosition = FormStartPosition.CenterParent
            frmPanOverView.Show()
        End If


        ' ***** UPDATE MENU AND STORE FORM *****
        msmView_Display_ParameterStatus.Checked = False
        msmView_Display_ProcessCycles.Checked = False
        msmView_Display_SystemStatus.Checked = False
        ' Menu ticks are chosen by the form's Name string, so renaming a form class's Name breaks
        ' this mapping and leaves no item ticked.
        Select Case frmNewForm.Name
            Case "frmParameterStatus"
                msmView_Display_ParameterStatus.Checked = True
            Case "frmProcessCycles"
                msmView_Display_ProcessCycles.Checked = True
            Case "frmSystemStatus"
                msmView_Display_SystemStatus.Checked = True
        End Select

        ChangeColorOfFormText(currentFormTextColor)
    End Sub

    ''' <summary>
    ''' Closes the current main-view form unless it is the same instance being shown again. If
    ''' booFormActionsPending is True, the old form is still closed, but the new one is neither
    ''' stored nor shown and the menu ticks stay as they were.
    ''' </summary>
    Public Sub ChangeMainViewPanelDisplay(ByVal frmNewForm As Form)

        ' ***** CLOSE PREVIOUS FORM *****
        If Not (frmPanMainView Is Nothing) AndAlso frmPanMainView IsNot frmNewForm Then
            frmPanMainView.Close()
        End If

        If booFormActionsPending = False Then
            ' ****** OPEN NEW FORM *****
            frmPanMainView = frmNewForm
            frmPanMainView.Size = panMainView.Size
            frmPanMainView.TopLevel = False
            frmPanMainView.Parent = panMainView
            ' The form is only moved to the panel's origin in Advanced mode.
            If eProgramDisplayMode = eProgramDisplayModes.Advanced Then
                frmPanMainView.Location = New Point(0, 0)
            End If
            frmPanMainView.Show()

            ' **** UPDATE MENU *****
            msmView_Display_LaserStatus.Checked = False
            msmView_Display_SystemOverview.Checked = False
            msmView_Display_AdvancedParameterProgramming.Checked = False
            msmView_Display_ProcessCycleEditor.Checked = False

            msmView_Display_Logs.Checked = False
            msmView_Display_Maintenance.Checked = False
            msmView_Display_Maintenance_PowerTest.Checked = False
            msmView_Display_Maintenance_Char.Checked = False
            msmView_Display_Maintenance_Intlk.Checked = False
            msmView_Display_Maintenance_Software.Checked = False
            msmView_Display_Maintenance_Comms.Checked = False
            msmView_Display_Maintenance_MCIF.Checked = False
            msmView_Display_Maintenance_AdvancedDiagnostics.Checked = False


            msmView_Display_LaserModules.Checked = False

            ' Tab indexes: overview 1, parameter editors 2, process cycle editor 3, logs 4,
            ' maintenance pages 5 and laser modules 6. frmLaserStatus ticks its item but leaves
            ' the tab unchanged.
            Select Case frmNewForm.Name
                Case "frmLaserStatus"
                    msmView_Display_LaserStatus.Checked = True

                Case "frmSystemOverView"
                    msmView_Display_SystemOverview.Checked = True
                    frmSelectMainView.GetTabPages.SelectedIndex = 1

                Case "frmParameterEditor", "frmOldParameterEditor"
                    msmView_Display_AdvancedParameterProgramming.Checked = True
                    frmSelectMainView.GetTabPages.SelectedIndex = 2

                Case "frmProcessCycleEditor"

                    msmView_Display_ProcessCycleEditor.Checked = True
                    frmSelectMainView.GetTabPages.SelectedIndex = 3

                Case "frmLogs"

                    msmView_Display_Logs.Checked = True
                    frmSelectMainView.GetTabPages.SelectedIndex = 4

                Case "frmPowerLog", "frmPowerTest_New"

                    msmView_Display_Maintenance_PowerTest.Checked = True
                    msmView_Display_Maintenance.Checked = True
                    frmSelectMainView.GetTabPages.SelectedIndex = 5

                Case "frmCharacterisation"

                    msmView_Display_Maintenance_Char.Checked = True
                    msmView_Display_Maintenance.Checked = True
                    frmSelectMainView.GetTabPages.SelectedIndex = 5

                Case "frmInterlockStatus"

                    msmView_Display_Maintenance_Intlk.Checked = True
                    msmView_Display_Maintenance.Checked = True
                    frmSelectMainView.GetTabPages.SelectedIndex = 5

                Case "frmSoftwareVersions"

                    msmView_Display_Maintenance_Software.Checked = True
                    msmView_Display_Maintenance.Checked = True
                    frmSelectMainView.GetTabPages.SelectedIndex = 5

                Case "frmCommsMonitor"

                    msmView_Display_Maintenance_Comms.Checked = True
                    msmView_Display_Maintenance.Checked = True
                    frmSelectMainView.GetTabPages.SelectedIndex = 5

                Case "frmMCIF"

                    msmView_Display_Maintenance_MCIF.Checked = True
                    msmView_Display_Maintenance.Checked = True
                    frmSelectMainView.GetTabPages.SelectedIndex = 5

                Case "frmAdvancedDiagnostics"

                    frmSelectMainView.GetTabPages.SelectedIndex = 5
                    msmView_Display_Maintenance_AdvancedDiagnostics.Checked = True
                    msmView_Display_Maintenance.Checked = True

                Case "frmLaserModules"

                    frmSelectMainView.GetTabPages.SelectedIndex = 6
                    msmView_Display_LaserModules.Checked = True

            End Select
        End If

        ChangeColorOfFormText(currentFormTextColor)
    End Sub
    ''' <summary>
    ''' Turning the timer off and then on restarts its interval from zero, so repeated calls keep
    ''' pushing its next tick further away.
    ''' </summary>
    Private Sub RestartUpdateDelayTimer()

        tmrUpdateDelay.Enabled = False
        tmrUpdateDelay.Enabled = True

    End Sub


    ''' <summary>
    ''' Appends the newest samples to the chart lists and trims each list from the front to its last
    ''' 300 entries. For example, a list holding 301 items loses its oldest one through
    ''' RemoveRange(0, 1). Any exception silently ends the pass, so lists updated before the failure
    ''' keep their new sample while later lists do not.
    ''' </summary>
    Private Sub KeepRollingRecordOfGraphData()

        Dim lngChartMaxPoints As Integer = 300
        Try


            sinLaserPowerRecord.Add(clsLaserPower.objActual)

            If sinLaserPowerRecord.Count > lngChartMaxPoints Then
                sinLaserPowerRecord.RemoveRange(0, sinLaserPowerRecord.Count - lngChartMaxPoints)
            End If

            ' Energy is only recorded when the active set's shape library ID, cast to OutputMode,
            ' is not NoNewOP.
            Select Case CType(clsParameterSetData(clsActiveSet.objActual).clsShapeLibraryID.objActual, OutputMode)
                Case OutputMode.NoNewOP
                Case Else
                    sinLaserEnergy1Record.Add(clsLaserEnergy1.objActual)
                    If sinLaserEnergy1Record.Count > lngChartMaxPoints Then
                        sinLaserEnergy1Record.RemoveRange(0, sinLaserEnergy1Record.Count - lngChartMaxPoints)
                    End If
            End Select

            ' Laser129 HS in OPO_2_ALL_4 or OPO_2_ALL_8 takes dew point, Therm5 and Therm4 from
            ' the Nd_YAG power entry. Laser130 HS takes the optics, pumps and ambient
            ' temperatures. Every other laser uses the cached temperature fields. temp4Record only
            ' grows for Laser130 but is trimmed on every pass.
            If clsLaserSpec.byLaserStyle = FLCONST2.LaserConstants.LaserStyles.Laser129_COMS_TC_HS And _
                     (clsLaserSpec.intBuildConfiguration = FLCONST2.LaserConstants.Laser129_32_Configuration.OPO_2_ALL_4 Or _
                      clsLaserSpec.intBuildConfiguration = FLCONST2.LaserConstants.Laser129_32_Configuration.OPO_2_ALL_8) Then
                sinCaseTemperatureRecord.Add(frmStart.LaserServerConnection.LaserData.RedPower_DewPoint(LaserConstants.Power_No.Nd_YAG_Laser))
                sinSpareTemperatureRecord.Add(frmStart.LaserServerConnection.LaserData.RedPower_Therm5(LaserConstants.Power_No.Nd_YAG_Laser))
                sinCMSTemperatureRecord.Add(frmStart.LaserServerConnection.LaserData.RedPower_Therm4(LaserConstants.Power_No.Nd_YAG_Laser))
            ElseIf clsLaserSpec.byLaserStyle = FLCONST2.LaserConstants.LaserStyles.Laser129_COMS_TC_HS Then
                sinCaseTemperatureRecord.Add(sinCaseTemperature)
                sinSpareTemperatureRecord.Add(sinSpareTemperature)                              'laser Operational Temp, redirected to the spare temp in HS.
                sinCMSTemperatureRecord.Add(sinCMSTemperature)                                  'CMS temp
            ElseIf clsLaserSpec.byLaserStyle = FLCONST2.LaserConstants.LaserStyles.Laser130_COMS_HS Then
                sinCaseTemperatureRecord.Add(frmStart.LaserServerConnection.LaserData.Optics1Temp)
                sinSpareTemperatureRecord.Add(frmStart.LaserServerConnection.LaserData.Optics2Temp)
                sinCMSTemperatureRecord.Add(frmStart.LaserServerConnection.LaserData.PumpsTemp)
                temp4Record.Add(frmStart.LaserServerConnection.LaserData.AmbientTemp)
            Else
                sinCaseTemperatureRecord.Add(sinCaseTemperature)
                sinSpareTemperatureRecord.Add(sinSpareTemperature)                              'laser Operational Temp, redirected to the spare temp in HS.
                sinCMSTemperatureRecord.Add(sinCMSTemperature)                                  'CMS temp
            End If

            If sinCaseTemperatureRecord.Count > lngChartMaxPoints Then ' maintain rolling chart data rate
                sinCaseTemperatureRecord.RemoveRange(0, sinCaseTemperatureRecord.Count - lngChartMaxPoints)
            End If

            If sinSpareTemperatureRecord.Count > lngChartMaxPoints Then ' maintain rolling chart data rate
                sinSpareTemperatureRecord.RemoveRange(0, sinSpareTemperatureRecord.Count - lngChartMaxPoints)
            End If

            If sinCMSTemperatureRecord.Count > lngChartMaxPoints Then ' maintain rolling chart data rate
                sinCMSTemperatureRecord.RemoveRange(0, sinCMSTemperatureRecord.Count - lngChartMaxPoints)
            End If

            If temp4Record.Count > lngChartMaxPoints Then ' maintain rolling chart data rate
                temp4Record.RemoveRange(0, temp4Record.Count - lngChartMaxPoints)
            End If

            ' The serial message rate is recorded on every pass, independent of laser style, and
            ' capped at the same 300 points.
            douSerialMessageRateRecord.Add(douSerialMessageRate)
            If douSerialMessageRateRecord.Count > lngChartMaxPoints Then
                douSerialMessageRateRecord.RemoveRange(0, douSerialMessageRateRecord.Count - lngChartMaxPoints)           ' reduce include the faststate latest item
            End If
        Catch

        End Try
    End Sub

#End Region
End Class
