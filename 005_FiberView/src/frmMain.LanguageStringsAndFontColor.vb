' Part of the main form: it puts localized resource text on the toolstrip buttons, menu items and
' status labels, exposes an initializing flag, and recolors the text of a control and the controls
' inside it. WriteLanguageStringsAuto reads every resource property again each time it runs, so
' calling it after the resource culture changes relabels the whole form. Each assignment stands
' alone, so their order within the method does not matter. ChangeFontColorOfControls handles a few
' exact control types specially and then recolors only the direct children of the given control.
Imports FiberView.My.Resources.FiberViewResource
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variables and Properties"
    'to write the language text to form automaticly when the language is selected
    Private Sub WriteLanguageStringsAuto()
        ' In the simple cases a key ending in _T feeds a Text property and one ending in _TTT
        ' feeds the matching ToolTipText.
        tsMainToolstrip.Text = rs_frmMain_tsMainToolstrip_T
        tsmbtnLaserOff.Text = rs_frmMain_tsmbtnLaserOff_T
        tsmbtnLaserOff.ToolTipText = rs_frmMain_tsmbtnLaserOff_TTT
        tsmbtnLaserStandby.Text = rs_frmMain_tsmbtnLaserStandby_T
        tsmbtnLaserStandby.ToolTipText = rs_frmMain_tsmbtnLaserStandby_TTT
        tsmbtnLaserOn.Text = rs_frmMain_tsmbtnLaserOn_T
        tsmbtnLaserOn.ToolTipText = rs_frmMain_tsmbtnLaserOn_TTT
        tsmbtnControlSource.Text = rs_frmMain_tsmbtnControlSource_T
        tsmbtnControlSource.ToolTipText = rs_frmMain_tsmbtnControlSource_TTT
        tsmbtnDiode.Text = rs_frmMain_tsmbtnDiode_T
        tsmbtnDiode.ToolTipText = rs_frmMain_tsmbtnDiode_TTT
        tsmbtnScanner.Text = rs_frmMain_tsmbtnScanner_T
        tsmbtnScanner.ToolTipText = rs_frmMain_tsmbtnScanner_TTT

        tsmbtnResetAlarm.Text = rs_frmMain_tsmbtnResetAlarm_T
        tsmbtnShutterEnable.Text = rs_Shutter_Enabled
        tsmbtnShutterOpen.Text = rs_Shutter_Open + "  "
        ' This reuses the reset-alarm key from tsmbtnResetAlarm, so changing that one translation
        ' changes both labels, for example "<close>/<reset alarm>".
        tsmbtnShutterClose.Text = rs_Shutter_Close + "/" + rs_frmMain_tsmbtnResetAlarm_T

        ' These tooltips are built by joining words in code, so the word order stays "<state>
        ' <shutter> ..." in every language, and the trailing dots are not part of any resource.
        tsmbtnShutterEnable.ToolTipText = rs_Shutter_Enabled + " " + rs_Shutter + " ..."
        tsmbtnShutterOpen.ToolTipText = rs_Shutter_Open + " " + rs_Shutter + " ..."
        tsmbtnShutterClose.ToolTipText = rs_Shutter_Close + " " + rs_Shutter + " ..."

        ' Only the tooltips of these two buttons are set here; their Text is set near the end of
        ' the method.
        tsmbtnPrimaryUser.ToolTipText = rs_primary_user_has_full_control_of_the_laser
        tsmbtnLockout.ToolTipText = rs_lock_out_other_ethernet_users
        'General: Menu
        msMainMenuStrip.Text = rs_frmMain_msMainMenuStrip_T

        'msmFile
        msmFile.Text = rs_frmMain_msmFile_T
        msmFile_Exit.Text = rs_frmMain_msmFile_Exit_T

        'msmView
        msmView.Text = rs_frmMain_msmView_T
        msmView_DisplayValue.Text = rs_frmMain_msmView_DisplayValue_T
        msmView_DisplayValue_Power.Text = rs_frmMain_msmView_DisplayValue_Power_T
        msmView_DisplayValue_Energy.Text = rs_frmMain_msmView_DisplayValue_Energy_T
        msmView_PowerResolution.Text = rs_PowerResolution
        msmView_DecimalPlaces.Text = rs_ShowDecimalPlaces
        msmView_NoDecimalPlaces.Text = rs_NoDecimalPlaces
        msmView_EnergyResolution.Text = rs_EnergyResolution
        msmView_Display2DecimalPlaces.Text = rs_Show2DecimalPlaces
        msmView_Display3DecimalPlaces.Text = rs_Show3DecimalPlaces
        msmView_Display.Text = rs_frmMain_msmView_Display_T
        msmView_ChangeTextColor.Text = rs_frmMain_msmView_Change_Text_Colour_T
        msmView_Display_ParameterStatus.Text = rs_frmMain_msmView_Display_ParameterStatus_T
        ' This reuses the process-cycles key from the Mode menu, the same key as
        ' msmMode_ParameterMode_ProcessCycles.
        msmView_Display_ProcessCycles.Text = rs_frmMain_msmMode_ParameterMode_ProcessCycles_T
        msmView_Display_SystemStatus.Text = rs_frmMain_msmView_Display_SystemStatus_T
        msmView_Display_SystemOverview.Text = rs_frmMain_msmView_Display_SystemOverview_T
        msmView_Display_AdvancedParameterProgramming.Text = rs_frmMain_msmView_Display_AdvancedParameterProgramming_T
        msmView_Display_ProcessCycleEditor.Text = rs_frmMain_msmView_Display_ProcessCycleEditor_T
        msmView_Display_Logs.Text = rs_frmMain_msmView_Display_Logs_T
        msmView_Display_ScanHead.Text = rs_frmMain_msmView_Display_ScanHead_T
        msmView_Display_Maintenance.Text = rs_frmMain_msmView_Display_Maintenance_T
        msmView_Display_LaserStatus.Text = rs_laser_status
        msmView_Display_Maintenance_PowerTest.Text = rs_frmMain_msmView_Display_Maintenance_PowerTest_T
        msmView_Display_Maintenance_Char.Text = rs_frmMain_msmView_Display_Maintenance_Char_T
        msmView_Display_Maintenance_Intlk.Text = rs_frmMain_msmView_Display_Maintenance_Intlk_T
        msmView_Display_Maintenance_Software.Text = rs_frmMain_msmView_Display_Maintenance_Software_T
        msmView_Display_Maintenance_Comms.Text = rs_frmMain_msmView_Display_Maintenance_Comms_T
        msmView_Display_Maintenance_MCIF.Text = rs_frmMain_msmView_Display_Maintenance_MCIF_T
        msmView_Display_Maintenance_AdvancedDiagnostics.Text = rs_frmMain_msmView_Display_Maintenance_AdvancedDiagnostics_T

        'msmMode
        msmMode.Text = rs_frmMain_msmMode_T
        msmMode_ParameterMode.Text = rs_frmMain_msmMode_ParameterMode_T
        msmMode_ParameterMode_ParameterSets.Text = rs_frmMain_msmMode_ParameterMode_ParameterSets_T
        msmMode_ParameterMode_ProcessCycles.Text = rs_frmMain_msmMode_ParameterMode_ProcessCycles_T
        msmMode_ControlMode.Text = rs_frmMain_msmMode_ControlMode_T
        msmMode_ControlMode_Local.Text = rs_frmMain_msmMode_ControlMode_Local_T
        msmMode_ControlMode_Remote.Text = rs_frmMain_msmMode_ControlMode_Remote_T

        'msmConfiguration
        msmConfiguration.Text = rs_frmMain_msmConfiguration_T
        msmConfiguration_AccessLevel.Text = rs_frmMain_msmConfiguration_AccessLevel_T
        msmConfiguration_AccessLevel_Locked.Text = rs_frmMain_msmConfiguration_AccessLevel_Locked_T
        msmConfiguration_AccessLevel_Operator.Text = rs_frmMain_msmConfiguration_AccessLevel_Operator_T
        msmConfiguration_AccessLevel_Programmer.Text = rs_frmMain_msmConfiguration_AccessLevel_Programmer_T
        msmConfiguration_AccessLevel_Maintenance.Text = rs_frmMain_msmConfiguration_AccessLevel_Maintenance_T
        msmConfiguration_Laser.Text = rs_frmMain_msmConfiguration_Laser_T

        'msmCommunications
        msmCommunications.Text = rs_frmMain_msmCommunications_T

        'msmTools
        msmTools.Text = rs_frmMain_msmTools_T
        ' The ellipsis is added in code, so the resource itself should not contain one.
        msmTools_SafeModeRecovery.Text = rs_SafeModeRecovery + "..."
        msmTools_SafeModeRecovery.ToolTipText = rs_SafeModeParamSetWarning
        msmTools_ScanHeadInterface.Text = rs_frmMain_msmTools_ScanHeadInterface_T
        msmTools_ProcessVision.Text = rs_frmMain_msmTools_ProcessVision_T
        msmTools_BackUpLaser.Text = rs_Clone_Laser
        msmTools_Options.Text = rs_frmMain_msmTools_Options_T
        msmTools_SoakAndCycle.Text = rs_Soak_And_Cycle_Tests
        msmTools_PierceDetect.Text = rs_PierceDetect + "..."
        msmTools_ProcessMonitoring.Text = rs_ProcessMonitoring


        'msmAbout
        msmAbout.Text = rs_About
        msmAbout_About.Text = rs_AboutFiberView
        msmAbout_Web.Text = rs_OnTheWeb

        'sslab
        sslabProgramMode.ToolTipText = rs_frmMain_sslabProgramMode_TTT
        sslabAccessLevel.ToolTipText = rs_frmMain_sslabAccessLevel_TTT

        'ssMainStatusStrip
        ssMainStatusStrip.Text = rs_frmMain_ssMainStatusStrip_T
        ' This is a File menu item placed under the status strip heading, and it is labelled with
        ' the cloned-data text rather than with an "open" key.
        msmFile_Open.Text = rs_Write_Cloned_Data_To_Laser
        tsmbtnLockout.Text = rs_Locked
        tsmbtnPrimaryUser.Text = rs_Primary_User
        tsmBtnInterlockReset.Text = rs_Interlock_Reset
        tsPowerCalibration.Text = rs_PowerCalibration
        tsPowerCalibrationSettings.Text = rs_PowerCalibration & " " & rs_Settings

        msmView_Display_LaserModules.Text = rs_Laser_Module
        msmEventLogs.Text = rs_Control & " " & rs_Logs
    End Sub

    ''' <summary>
    ''' Plain wrapper around m_IsInitializing: reading or setting it has no side effects and raises
    ''' no events.
    ''' </summary>
    Public Property IsInitializing() As Boolean
        Get
            Return m_IsInitializing
        End Get
        Set(ByVal value As Boolean)
            m_IsInitializing = value
        End Set
    End Property

    'handling the docked event for the modules form

    'object to handle the remoting control of Fiber
    Public WithEvents remotingControl As LaserControlByRemoting


#End Region

#Region "Local functions and subroutins"

    ''' <summary>
    ''' changes the font color for all controls
    ''' </summary>
    ''' <param name="cntrl">container CommandButton</param>
    ''' <param name="color">color</param>
    ''' <remarks></remarks>
    Private Sub ChangeFontColorOfControls(ByVal cntrl As Control, ByVal color As Color)
        'check if this is a listview
        If cntrl.GetType Is GetType(ListView) Then
            ' The exact type test ("Is GetType") does not match classes derived from ListView. The
            ' ListView's own ForeColor is also never set here, because the final loop colors only
            ' the children of cntrl.
            Dim listviewTemp As ListView = DirectCast(cntrl, ListView)
            For Each item As ListViewItem In listviewTemp.Items
                ' The item's ForeColor is set after its subitems, and it also drives the first
                ' subitem. Subitem colors show only when the item does not apply its own style to
                ' its subitems.
                For Each sub1 As ListViewItem.ListViewSubItem In item.SubItems
                    sub1.ForeColor = color
                Next
                item.ForeColor = color
            Next
        End If


        'check if this is a MyTabControl control
        If cntrl.GetType Is GetType(MyTabControl) Then
            ' This runs only when the type is exactly MyTabControl. The next check is also an
            ' exact match, so without this block a MyTabControl would get no special handling. The
            ' DirectCast succeeds only if MyTabControl derives from TabControl.
            Dim tabctrl As TabControl = DirectCast(cntrl, TabControl)
            For Each item As TabPage In tabctrl.TabPages
                item.ForeColor = color
            Next
        End If

        'check if this is a tabcontrol control
        If cntrl.GetType Is GetType(TabControl) Then
            ' The tab pages are also in the TabControl's Controls collection, so the final loop
            ' sets their color a second time, with the same value.
            Dim tabctrl As TabControl = DirectCast(cntrl, TabControl)
            For Each item As TabPage In tabctrl.TabPages
                item.ForeColor = color
            Next
        End If

        'check if this is statusbar control
        If cntrl.GetType Is GetType(ToolStrip) Then
            ' Only the strip's items are visited here. A failure on one item is
            ' swallowed, so the remaining items are still processed.
            For Each item As ToolStripItem In DirectCast(cntrl, ToolStrip).Items
                ' Only items whose type is exactly ToolStripButton are colored; labels, drop-down
                ' buttons and separators are left as they are. MenuStrip and StatusStrip are
                ' subclasses, so they fail the exact ToolStrip check above and their items are not
                ' visited.
                Try
                    'in my case i just add the buttons
                    If item.GetType Is GetType(ToolStripButton) Then
                        item.ForeColor = color
                    End If
                Catch ex As Exception
                    ' NOTHING
                End Try
            Next
        End If

        ' The method does not recurse, so only direct children are set. Deeper controls take the
        ' new color only if they inherit the ambient ForeColor and have no color of their own.
        ' ToolStrip items are not in Controls, so this loop never reaches them.
        For Each item As Control In cntrl.Controls
            item.ForeColor = color
        Next
    End Sub

#End Region

End Class
