Option Strict Off
Option Explicit On
Imports System.Text.RegularExpressions
Imports FiberViewClassLib
Imports FiberView.My.Resources.FiberViewResource
Public Class frmFibreViewSettings
    ''' <summary>
    ''' Supplies BaseCurrentUserKey, the registry prefix for every SetValue call below. The serial
    ''' number and "\Config" are appended to it, so each laser gets its own settings key.
    ''' </summary>
    Private BrandString As New clsBrandingStrings
    ''' <summary>
    ''' Copies the localised resource strings onto the form's controls. The tree nodes are reached
    ''' by position, so the tree must have at least two root nodes, the first with five children and
    ''' the second with at least one. Any other shape throws an index error before the form is
    ''' shown.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()
        Me.Text = rs_frmFibreViewSettings_frmFibreViewSettings_T

        TreeView1.Nodes(0).Nodes(0).Text = rs_frmFibreViewSettings_tv1ApplicationSettings_T
        TreeView1.Nodes(0).Nodes(1).Text = rs_frmFibreViewSettings_tv1CommunicationsSettings_T
        TreeView1.Nodes(0).Nodes(2).Text = rs_frmFibreViewSettings_tv1HistorySettings_T
        TreeView1.Nodes(0).Nodes(3).Text = rs_frmFibreViewSettings_tvFeatureSettings_T
        TreeView1.Nodes(0).Nodes(4).Text = rs_frmFibreViewSettings_tv1FileLocationSettings_T
        TreeView1.Nodes(0).Text = rs_frmFibreViewSettings_tv1Settings_T
        TreeView1.Nodes(1).Nodes(0).Text = rs_frmFibreViewSettings_tv1Passwords_T
        TreeView1.Nodes(1).Text = rs_frmFibreViewSettings_tv1security_T

        labPasswords.Text = rs_frmFibreViewSettings_labPasswords_T
        labPasswordsSeparator.Text = rs_frmFibreViewSettings_labPasswordsSeparator_T
        btnEditOperatorPass.Text = rs_frmFibreViewSettings_btnEditOperatorPass_T
        btnEditProgrammerPass.Text = rs_frmFibreViewSettings_btnEditProgrammerPass_T
        btnEditMaintenancePass.Text = rs_frmFibreViewSettings_btnEditMaintenancePass_T
        btnEditLockedPass.Text = rs_frmFibreViewSettings_btnEditLockedPass_T
        labOperatorPass.Text = rs_frmFibreViewSettings_labOperatorPass_T
        labProgrammerPass.Text = rs_frmFibreViewSettings_labProgrammerPass_T
        labMaintenancePass.Text = rs_frmFibreViewSettings_labMaintenancePass_T
        labLockoutPass.Text = rs_frmFibreViewSettings_labLockoutPass_T
        btnCancel.Text = rs_frmFibreViewSettings_btnCancel_T
        ' The OK button uses the shared rs_OK string rather than a string for this form.
        btnOK.Text = rs_OK
        labApplicationSettings.Text = rs_frmFibreViewSettings_labApplicationSettings_T
        labApplicationSettingsSeparator.Text = rs_frmFibreViewSettings_labApplicationSettingsSeparator_T
        labAppTerminate.Text = rs_frmFibreViewSettings_labAppTerminate_T
        labProgramDisplayMode.Text = rs_frmFibreViewSettings_labProgramDisplayMode_T
        labStartupMode.Text = rs_frmFibreViewSettings_labStartupMode_T
        labCommunicationsSettings.Text = rs_frmFibreViewSettings_labCommunicationsSettings_T
        labCommunicationsSettingsSeparator.Text = rs_frmFibreViewSettings_labCommunicationsSettingsSeparator_T
        chkIgnoreChecksums.Text = rs_frmFibreViewSettings_chkIgnoreChecksums_T
        chkIgnoreTimeouts.Text = rs_frmFibreViewSettings_chkIgnoreTimeouts_T
        labHistorySettings.Text = rs_frmFibreViewSettings_labHistorySettings_T
        labHistorySettingsSeparator.Text = rs_frmFibreViewSettings_labHistorySettingsSeparator_T
        chkWarningHistory.Text = rs_frmFibreViewSettings_chkWarningHistory_T
        chkAlarmHistory.Text = rs_frmFibreViewSettings_chkAlarmHistory_T
        chkEventHistory.Text = rs_frmFibreViewSettings_chkEventHistory_T
        chkLogKeyMetrics.Text = rs_frmFibreViewSettings_chkLogKeyMetrics_T
        labHotkey.Text = rs_frmFibreViewSettings_labHotkey_T
        chkAllowUsersToTypeParameterValues.Text = rs_frmFibreViewSettings_chkAllowUsersToTypeParameterValues_T
        labFeatureSettings.Text = rs_frmFibreViewSettings_labFeatureSettings_T
        labFeatureSettingsSeparator.Text = rs_frmFibreViewSettings_labFeatureSettingsSeparator_T
        chkHotkeyOff.Text = rs_frmFibreViewSettings_chkHotkeyOff_T
        chkSounds.Text = rs_frmFibreViewSettings_chkSounds_T
        labLanguages.Text = rs_frmFibreViewSettings_labLanguages_T
        labLanguagesSeparator.Text = rs_frmFibreViewSettings_labLanguagesSeparator_T
        labLanguage.Text = rs_frmFibreViewSettings_labLanguage_T
        chkShowDiodeLifeMeter.Text = rs_frmFibreViewSettings_chkShowDiodeLifeMeter_T
        labDays.Text = rs_frmFibreViewSettings_labDays_T
        labDiodeCalibrationInterval.Text = rs_frmFibreViewSettings_labDiodeCalibrationInterval_T
        labMaintenance.Text = rs_frmFibreViewSettings_labMaintenance_T
        labMaintenanceSeparator.Text = rs_frmFibreViewSettings_labMaintenanceSeparator_T
        chkEnableDiodeCalibrationWarning.Text = rs_frmFibreViewSettings_chkEnableDiodeCalibrationWarning_T
        labVisionDataFilelocation.Text = rs_frmFibreViewSettings_labVisionDataFilelocation_T
        labProcessCycleDataFilelocation.Text = rs_frmFibreViewSettings_labProcessCycleDataFilelocation_T
        labParameterSetDataFilelocation.Text = rs_frmFibreViewSettings_labParameterSetDataFilelocation_T
        labLogFilelocation.Text = rs_frmFibreViewSettings_labLogFilelocation_T
        labFileLocations.Text = rs_frmFibreViewSettings_labFileLocations_T
        labFileLocationsSeparator.Text = rs_frmFibreViewSettings_labFileLocationsSeparator_T

        chkIgnoreCommsErrors.Text = rs_IgnoreCommunicationErrors

        ' The path tooltips are cleared here. frmOptions_Load sets them to the real paths after
        ' the text boxes are filled.
        ToolTip1.SetToolTip(txtLogFileLocation, "")
        ToolTip1.SetToolTip(txtParameterSetDataFilelocation, "")
        ToolTip1.SetToolTip(txtProcessCycleDataFilelocation, "")
        ToolTip1.SetToolTip(txtVisionDataFilelocation, "")


    End Sub

    ''' <summary>
    ''' Runs once when the form opens. It applies the language strings first, then fills every list
    ''' and check box from the current global settings, and finally stacks the panels and selects
    ''' the first tree node. Nothing is written to the registry here, except that
    ''' udInterval_ValueChanged may fire (see the udInterval line).
    ''' </summary>
    Private Sub frmOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        WriteLanguageStringsAuto()

        Me.Width = 600
        Me.Height = 327

        Dim dirs() As String
        Dim re As Regex
        Dim indeter As String
        Dim m As Match
        Dim lanIndex As Integer

        ' DropDownList stops free text, so SelectedIndex is always one of the items inserted
        ' below, or -1 when none is selected.
        cboLanguage.DropDownStyle = ComboBoxStyle.DropDownList
        cboAppTerminate.DropDownStyle = ComboBoxStyle.DropDownList
        cboStartupMode.DropDownStyle = ComboBoxStyle.DropDownList
        cboProgramDisplayMode.DropDownStyle = ComboBoxStyle.DropDownList
        cboHotkey.DropDownStyle = ComboBoxStyle.DropDownList

        ' English is always item 0 and stays selected unless a language folder found below matches
        ' the current eLanguage.
        cboLanguage.Items.Insert(0, "English")
        cboLanguage.SelectedIndex = 0


        ' Looks for language resource folders as direct subfolders of the application's startup
        ' folder.
        dirs = System.IO.Directory.GetDirectories(Application.StartupPath)
        ' Matches the last path segment when it is two non-digit characters, optionally followed
        ' by a dash and two more, right after a slash or backslash. For example, "C:\App\de-DE"
        ' yields "de-DE", "C:\App\ja" yields "ja", and "C:\App\Logs" yields an empty match.
        re = New Regex("(?<=[\\/])\D\D-\D\D$|(?<=[\\/])\D\D$")

        ' lanIndex is the next free position in cboLanguage, starting after English at 0. It only
        ' advances when a folder has both a matching name and the resource DLL.
        lanIndex = 1

        For Each tempDirs As String In dirs
            m = re.Match(tempDirs)
            indeter = m.Value
            ' The And here is not short-circuiting, so File.Exists runs for every folder, even
            ' when the name did not match.
            If Not indeter = "" And System.IO.File.Exists(tempDirs & "\Languages.resources.dll") = True Then
                Select Case indeter
                    Case "de-DE"
                        cboLanguage.Items.Insert(lanIndex, eLanguages.German.ToString)
                    Case "fr-FR"
                        cboLanguage.Items.Insert(lanIndex, eLanguages.French.ToString)
                    Case "it-IT"
                        cboLanguage.Items.Insert(lanIndex, eLanguages.Italian.ToString)
                    Case "es-ES"
                        cboLanguage.Items.Insert(lanIndex, eLanguages.Spanish.ToString)
                    Case "ja"
                        cboLanguage.Items.Insert(lanIndex, eLanguages.Japanese.ToString)
                    Case "zh-CN"
                        cboLanguage.Items.Insert(lanIndex, eLanguages.Chinese.ToString)
                End Select
                ' Preselects the folder's language when its enum name equals the current
                ' eLanguage. A later match would override English at 0.
                If cboLanguage.Items(lanIndex) = eLanguage.ToString Then
                    cboLanguage.SelectedIndex = lanIndex
                End If
                lanIndex = lanIndex + 1
            End If
        Next

        ' The check boxes on the history page are in the inverted sense: checked means reporting
        ' is disabled. btnOK_Click maps them back the same way.
        If booAlarmReportingDisabled = True Then
            chkAlarmHistory.CheckState = CheckState.Checked
        Else
            chkAlarmHistory.CheckState = CheckState.Unchecked
        End If

        If booWarningReportingDisabled = True Then
            chkWarningHistory.CheckState = CheckState.Checked
        Else
            chkWarningHistory.CheckState = CheckState.Unchecked
        End If

        If booEventReportingDisabled = True Then
            chkEventHistory.CheckState = CheckState.Checked
        Else
            chkEventHistory.CheckState = CheckState.Unchecked
        End If

        If booAllowHotkeyOff = True Then
            chkHotkeyOff.CheckState = CheckState.Checked
        Else
            chkHotkeyOff.CheckState = CheckState.Unchecked
        End If

        ' The order of these four items must stay the same as the Select Case on
        ' cboHotkey.SelectedIndex in btnOK_Click. Index 0 is Space, 1 is Esc, 2 is F1 and 3 is
        ' F12.
        cboHotkey.Items.Insert(0, "Space")
        cboHotkey.Items.Insert(1, "Esc")
        cboHotkey.Items.Insert(2, "F1")
        cboHotkey.Items.Insert(3, "F12")

        ' A keyOffHotkey that is none of the four keys leaves nothing selected (index -1).
        ' btnOK_Click then keeps the existing key unchanged.
        Select Case keyOffHotkey
            Case Keys.Space
                cboHotkey.SelectedIndex = 0
            Case Keys.Escape
                cboHotkey.SelectedIndex = 1
            Case Keys.F1
                cboHotkey.SelectedIndex = 2
            Case Keys.F12
                cboHotkey.SelectedIndex = 3
        End Select
        ' With Option Strict Off, the CheckState converts to Boolean. Unchecked (0) gives False,
        ' and Checked (1) or Indeterminate (2) give True. chkHotkeyOff_CheckedChanged keeps this
        ' in step afterwards.
        labHotkey.Enabled = chkHotkeyOff.CheckState
        cboHotkey.Enabled = chkHotkeyOff.CheckState
        ' The list position is the stored value. eProgramShutDownMode is assigned directly to
        ' SelectedIndex here, and btnOK_Click writes SelectedIndex back, so these three items must
        ' stay in the same order as that value.
        cboAppTerminate.Items.Insert(0, rs_frmFibreViewSettings_Show_Desktop)
        cboAppTerminate.Items.Insert(1, rs_frmFibreViewSettings_Shutdown_Computer)
        cboAppTerminate.Items.Insert(2, rs_Search_For_Lasers)
        cboAppTerminate.SelectedIndex = eProgramShutDownMode

        cboStartupMode.Items.Insert(0, rs_frmFibreViewSettings_Local)
        cboStartupMode.Items.Insert(1, rs_frmFibreViewSettings_Remote)
        cboStartupMode.Items.Insert(2, rs_frmFibreViewSettings_Last_State)
        ' LastState takes precedence when both flags are set. Neither flag selects Local (0),
        ' which matches the three-way mapping in btnOK_Click.
        If booPowerUpInLastState = True Then
            cboStartupMode.SelectedIndex = 2
        ElseIf booPowerUpInRemote = True Then
            cboStartupMode.SelectedIndex = 1
        Else
            cboStartupMode.SelectedIndex = 0
        End If
        ' We use Advanced and Basic terms in the software so it is easier for operator/programmers
        ' to interpret the information (Old Terms Basic and Full)
        cboProgramDisplayMode.Items.Insert(0, rs_frmFibreViewSettings_Advanced)
        ' As with shutdown mode, the index is the stored eProgramDisplayMode value. Advanced is 0,
        ' System Tray is 1 and Basic is 2.
        cboProgramDisplayMode.Items.Insert(1, rs_frmFibreViewSettings_System_Tray)
        cboProgramDisplayMode.Items.Insert(2, rs_frmFibreViewSettings_Basic)
        cboProgramDisplayMode.SelectedIndex = eProgramDisplayMode

        If booSoundEnabled = True Then
            chkSounds.CheckState = CheckState.Checked
        Else
            chkSounds.CheckState = CheckState.Unchecked
        End If

        If booAllowUserToEnterParameterValues = True Then
            chkAllowUsersToTypeParameterValues.CheckState = CheckState.Checked
        Else
            chkAllowUsersToTypeParameterValues.CheckState = CheckState.Unchecked
        End If

        If booCommsChecksumLoggingDisabled = True Then
            chkIgnoreChecksums.CheckState = CheckState.Checked
        Else
            chkIgnoreChecksums.CheckState = CheckState.Unchecked
        End If

        If booCommsTimeoutLoggingDisabled = True Then
            chkIgnoreTimeouts.CheckState = CheckState.Checked
        Else
            chkIgnoreTimeouts.CheckState = CheckState.Unchecked
        End If

        If booCommsErrorsLoggingDisabled Then
            chkIgnoreCommsErrors.CheckState = CheckState.Checked
        Else
            chkIgnoreCommsErrors.CheckState = CheckState.Unchecked
        End If

        If booLogKeyMetricsWhenAlarmsOccur Then
            chkLogKeyMetrics.CheckState = CheckState.Checked
        Else
            chkLogKeyMetrics.CheckState = CheckState.Unchecked
        End If

        ' The settings item is late bound, so it is compared as an Object with True. These two
        ' check boxes are read from application settings, not from the global variables.
        If My.Settings.Item("ShowDebug") = True Then
            chkDebugWindow.CheckState = CheckState.Checked
        Else
            chkDebugWindow.CheckState = CheckState.Unchecked
        End If

        If My.Settings.Item("ShowDevTools") = True Then
            chbDevTools.CheckState = CheckState.Checked
        Else
            chbDevTools.CheckState = CheckState.Unchecked
        End If
        ' Assigning Value raises udInterval_ValueChanged whenever it differs from the designer
        ' value. That handler pushes the same interval straight back to frmStart.
        udInterval.Value = frmStart.GetSchedulerInterval
        'Settings
        labLockoutPassVal.Text = strLockoutPassword
        labOperatorPassVal.Text = strOperatorPassword
        labProgrammerPassVal.Text = strProgrammerPassword
        labMaintenancePassVal.Text = strMaintenancePassword

        ' Setting Checked raises chkEnableDiodeCalibrationWarning_CheckedChanged, which also sets
        ' Enabled. The next line sets it again directly for the initial state.
        chkEnableDiodeCalibrationWarning.Checked = booDiodeCalibrationWarningEnabled
        nudDiodeCalibrationInterval.Enabled = booDiodeCalibrationWarningEnabled

        ' Minimum and Maximum must be set before Value. NumericUpDown throws
        ' ArgumentOutOfRangeException if a stored interval falls outside 30 to 500 days, for
        ' example 20 or 600.
        nudDiodeCalibrationInterval.Minimum = 30
        nudDiodeCalibrationInterval.Maximum = 500
        nudDiodeCalibrationInterval.Value = intDaysAllowedBetweenDiodeCalibrations

        ' When the warning is disabled, its controls are hidden as well as unchecked. They only
        ' reappear through the hidden unlock in picSecureFeatures_DoubleClick.
        chkEnableDiodeCalibrationWarning.Visible = booDiodeCalibrationWarningEnabled
        nudDiodeCalibrationInterval.Visible = booDiodeCalibrationWarningEnabled
        labDiodeCalibrationInterval.Visible = booDiodeCalibrationWarningEnabled
        labDays.Visible = booDiodeCalibrationWarningEnabled

        ' The life meter box is only visible when the feature is already on. Once it is unchecked
        ' and saved, the box is hidden until the maintenance unlock.
        chkShowDiodeLifeMeter.Checked = booDisplayDiodeLifeMeter
        chkShowDiodeLifeMeter.Visible = booDisplayDiodeLifeMeter

        ' The four locations are shown as subfolders of strApplicationFileFolder, for example
        ' "C:\Data" gives "C:\Data\Logs". They are for display only: the KeyPress handlers block
        ' typing and btnOK_Click does not save them.
        txtLogFileLocation.Text = strApplicationFileFolder & "\Logs"
        txtParameterSetDataFilelocation.Text = strApplicationFileFolder & "\ParameterSetData"
        txtProcessCycleDataFilelocation.Text = strApplicationFileFolder & "\ProcessCycles"
        txtVisionDataFilelocation.Text = strApplicationFileFolder & "\Vision"

        ' Each tooltip repeats the full path, so it can be read even where the text box is too
        ' narrow to show all of it.
        ToolTip1.SetToolTip(txtLogFileLocation, txtLogFileLocation.Text)
        ToolTip1.SetToolTip(txtParameterSetDataFilelocation, txtParameterSetDataFilelocation.Text)
        ToolTip1.SetToolTip(txtProcessCycleDataFilelocation, txtProcessCycleDataFilelocation.Text)
        ToolTip1.SetToolTip(txtVisionDataFilelocation, txtVisionDataFilelocation.Text)

        Dim newWidth As Integer
        newWidth = 380

        ' Every panel gets the same 380 by 232 rectangle at (206, 12), to the right of the tree,
        ' and starts hidden. HideAllPanels and TreeView1_AfterSelect then show one panel at a time
        ' in that space.
        panLanguage.Visible = False
        panLanguage.Top = 12
        panLanguage.Left = 206
        panLanguage.Height = 232
        panLanguage.Width = newWidth

        panPasswords.Visible = False
        panPasswords.Top = 12
        panPasswords.Left = 206
        panPasswords.Height = 232
        panPasswords.Width = newWidth

        panApplication.Visible = False
        panApplication.Top = 12
        panApplication.Left = 206
        panApplication.Height = 232
        panApplication.Width = newWidth

        panCommunications.Visible = False
        panCommunications.Top = 12
        panCommunications.Left = 206
        panCommunications.Height = 232
        panCommunications.Width = newWidth

        panHistory.Visible = False
        panHistory.Top = 12
        panHistory.Left = 206
        panHistory.Height = 232
        panHistory.Width = newWidth

        panFeatures.Visible = False
        panFeatures.Top = 12
        panFeatures.Left = 206
        panFeatures.Height = 232
        panFeatures.Width = newWidth

        panMaintenance.Visible = False
        panMaintenance.Top = 12
        panMaintenance.Left = 206
        panMaintenance.Height = 232
        panMaintenance.Width = newWidth

        panFileLocations.Visible = False
        panFileLocations.Top = 12
        panFileLocations.Left = 206
        panFileLocations.Height = 232
        panFileLocations.Width = newWidth

        ' Raises Cancel to the top of the z-order so none of the stacked panels can cover it.
        btnCancel.BringToFront()

        TreeView1.ExpandAll()

        ' Selecting the first child node raises TreeView1_AfterSelect. This shows the first
        ' settings page through the same path a user click takes.
        TreeView1.SelectedNode = TreeView1.Nodes(0).Nodes(0)

    End Sub

    ''' <summary>
    ''' Copies each control back into its global setting, then writes it under the per-serial
    ''' "\Config" key. The global is always updated before its write, so the registry receives the
    ''' new value. Password edits and the debug options are saved elsewhere, as soon as they are
    ''' made.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim restartRequired As Boolean = False

        If chkAlarmHistory.CheckState = CheckState.Checked Then
            booAlarmReportingDisabled = True
        Else
            booAlarmReportingDisabled = False
        End If

        ' Each history check box maps checked to "disabled", the opposite of what its label reads,
        ' matching frmOptions_Load.
        If chkWarningHistory.CheckState = CheckState.Checked Then
            booWarningReportingDisabled = True
        Else
            booWarningReportingDisabled = False
        End If

        If chkEventHistory.CheckState = CheckState.Checked Then
            booEventReportingDisabled = True
        Else
            booEventReportingDisabled = False
        End If

        If chkLogKeyMetrics.CheckState = CheckState.Checked Then
            booLogKeyMetricsWhenAlarmsOccur = True
        Else
            booLogKeyMetricsWhenAlarmsOccur = False
        End If
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "LogKeyMetricsWhenAlarmsOccur", booLogKeyMetricsWhenAlarmsOccur)

        If chkHotkeyOff.CheckState = CheckState.Checked Then
            booAllowHotkeyOff = True
        Else
            booAllowHotkeyOff = False
        End If
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "AllowHotkeyOff", booAllowHotkeyOff)

        ' The index maps to keys in the same order as the items inserted in frmOptions_Load. An
        ' index of -1 matches no case, so the previous key is saved again.
        Select Case cboHotkey.SelectedIndex
            Case 0
                keyOffHotkey = Keys.Space
            Case 1
                keyOffHotkey = Keys.Escape
            Case 2
                keyOffHotkey = Keys.F1
            Case 3
                keyOffHotkey = Keys.F12
        End Select
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "OffHotkey", keyOffHotkey)

        ' The list index is stored as the shutdown mode value, so the item order in
        ' frmOptions_Load defines the meaning of each number.
        eProgramShutDownMode = cboAppTerminate.SelectedIndex
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "ProgramShutDownMode", eProgramShutDownMode)

        ' The three startup choices become two flags. Local clears both, Remote sets only
        ' PowerUpInRemote, and Last State sets only PowerUpInLastState. An index of -1 leaves both
        ' flags as they were.
        If cboStartupMode.SelectedIndex = 0 Then
            booPowerUpInRemote = False
            booPowerUpInLastState = False

        ElseIf cboStartupMode.SelectedIndex = 1 Then
            booPowerUpInRemote = True
            booPowerUpInLastState = False

        ElseIf cboStartupMode.SelectedIndex = 2 Then
            booPowerUpInRemote = False
            booPowerUpInLastState = True
        End If

        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "PowerUpInRemote", booPowerUpInRemote)
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "PowerUpInLastState", booPowerUpInLastState)

        ' Display mode is only written when the choice changed, and eProgramDisplayMode itself is
        ' not updated. The running program keeps the old mode, and restartRequired triggers the
        ' restart notice below.
        If eProgramDisplayMode = cboProgramDisplayMode.SelectedIndex Then
            ' No message saving needed so do nothing
        Else
            My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "ProgramDisplayMode", cboProgramDisplayMode.SelectedIndex)
            restartRequired = True
        End If

        If chkSounds.CheckState = CheckState.Checked Then
            booSoundEnabled = True
        Else
            booSoundEnabled = False
        End If
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "SoundEnabled", booSoundEnabled)


        If chkAllowUsersToTypeParameterValues.CheckState = CheckState.Checked Then
            booAllowUserToEnterParameterValues = True
        Else
            booAllowUserToEnterParameterValues = False
        End If
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "AllowUserToEnterParameterValues", booAllowUserToEnterParameterValues)

        If chkIgnoreChecksums.CheckState = CheckState.Checked Then
            booCommsChecksumLoggingDisabled = True
        Else
            booCommsChecksumLoggingDisabled = False
        End If
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "CommsChecksumLoggingDisabled", booCommsChecksumLoggingDisabled)

        If chkIgnoreTimeouts.CheckState = CheckState.Checked Then
            booCommsTimeoutLoggingDisabled = True
        Else
            booCommsTimeoutLoggingDisabled = False
        End If
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "CommsTimeoutLoggingDisabled", booCommsTimeoutLoggingDisabled)

        If chkIgnoreCommsErrors.CheckState = CheckState.Checked Then
            booCommsErrorsLoggingDisabled = True
        Else
            booCommsErrorsLoggingDisabled = False
        End If
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "CommsErrorsLoggingDisabled", booCommsErrorsLoggingDisabled)

        ' CBool on the CheckState gives True for Checked and False for Unchecked. The diode values
        ' are saved even when their controls are hidden, in which case they hold what
        ' frmOptions_Load read.
        booDiodeCalibrationWarningEnabled = CBool(chkEnableDiodeCalibrationWarning.CheckState)
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "DiodeCalibrationWarningEnabled", booDiodeCalibrationWarningEnabled)

        ' The NumericUpDown value is a Decimal, converted to Integer for storage.
        intDaysAllowedBetweenDiodeCalibrations = CType(nudDiodeCalibrationInterval.Value, Integer)
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "DaysAllowedBetweenDiodeCalibrations", intDaysAllowedBetweenDiodeCalibrations)

        booDisplayDiodeLifeMeter = CBool(chkShowDiodeLifeMeter.CheckState)
        ' The registry value name is used exactly as it stands. Anything that reads this setting
        ' back must use the same spelling.
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "DisplayDodeLifeMeter", booDisplayDiodeLifeMeter)

        ' The notice only appears when the display mode changed. Every other setting above already
        ' takes effect through its global variable.
        If restartRequired Then
            MessageBox.Show(rs_frmFibreViewSettings_New_settings_will_be_applied_when_FiberView_is_restarted_, rs_frmFibreViewSettings_Settings_Changed, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Only closes the form. Password changes, the debug and dev-tool options and the scheduler
    ''' interval have already been applied, so Cancel does not undo them.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the new password to the registry at once, independent of OK or Cancel. InputBox
    ''' returns an empty string when the user cancels, so an empty entry leaves the password
    ''' unchanged and an empty password cannot be set.
    ''' </summary>
    Private Sub btnEditLockedPass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditLockedPass.Click
        Dim myVal As String

        myVal = InputBox(rs_frmFibreViewSettings_Please_enter_new_Lockout_level_password_, rs_frmFibreViewSettings_Edit_Password)

        If Not myVal = "" Then
            labLockoutPassVal.Text = myVal
            strLockoutPassword = myVal
            My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "LockoutPassword", strLockoutPassword)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the lockout password. The global is taken from the label text, which at this
    ''' point equals the entered value.
    ''' </summary>
    Private Sub btnEditOperatorPass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditOperatorPass.Click
        Dim myVal As String

        myVal = InputBox(rs_frmFibreViewSettings_Please_enter_new_Operator_level_password_, rs_frmFibreViewSettings_Edit_Password)
        If Not myVal = "" Then
            labOperatorPassVal.Text = myVal
            strOperatorPassword = labOperatorPassVal.Text
            My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "OperatorPassword", strOperatorPassword)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the operator password, for the programmer level.
    ''' </summary>
    Private Sub btnEditProgrammerPass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditProgrammerPass.Click
        Dim myVal As String

        myVal = InputBox(rs_frmFibreViewSettings_Please_enter_new_Programmer_level_password_, rs_frmFibreViewSettings_Edit_Password)
        If Not myVal = "" Then
            labProgrammerPassVal.Text = myVal
            strProgrammerPassword = labProgrammerPassVal.Text
            My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "ProgrammerPassword", strProgrammerPassword)
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the operator password, for the maintenance level.
    ''' </summary>
    Private Sub btnEditMaintenancePass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditMaintenancePass.Click
        Dim myVal As String

        myVal = InputBox(rs_frmFibreViewSettings_Please_enter_new_Maintenance_level_password_, rs_frmFibreViewSettings_Edit_Password)
        If Not myVal = "" Then
            labMaintenancePassVal.Text = myVal
            strMaintenancePassword = labMaintenancePassVal.Text
            My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "MaintenancePassword", strMaintenancePassword)
        End If

    End Sub

    ''' <summary>
    ''' Shows the panel whose node name matches and hides the rest. A node not listed here, such as
    ''' a root node, leaves the current panel visible. No case shows panLanguage or panMaintenance,
    ''' which is only reached through picSecureFeatures_DoubleClick.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Select Case TreeView1.SelectedNode.Name
            Case "tv1ApplicationSettings"
                HideAllPanels()
                panApplication.Visible = True
            Case "tv1CommunicationsSettings"
                HideAllPanels()
                panCommunications.Visible = True
            Case "tv1HistorySettings"
                HideAllPanels()
                panHistory.Visible = True
            Case "tvFeatureSettings"
                HideAllPanels()
                panFeatures.Visible = True
            Case "tv1Passwords"
                HideAllPanels()
                panPasswords.Visible = True
            Case "tv1FileLocationSettings"
                HideAllPanels()
                panFileLocations.Visible = True

        End Select

    End Sub

    ''' <summary>
    ''' Keeps the interval editor usable only while the warning is enabled. This holds for user
    ''' clicks and for the programmatic set in frmOptions_Load.
    ''' </summary>
    Private Sub chkEnableDiodeCalibrationWarning_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableDiodeCalibrationWarning.CheckedChanged


        nudDiodeCalibrationInterval.Enabled = CBool(chkEnableDiodeCalibrationWarning.CheckState)

    End Sub

    ''' <summary>
    ''' Ties the hotkey label and list to the check box, using the same CheckState-to-Boolean rule
    ''' as frmOptions_Load.
    ''' </summary>
    Private Sub chkHotkeyOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHotkeyOff.CheckedChanged
        labHotkey.Enabled = CBool(chkHotkeyOff.CheckState)
        cboHotkey.Enabled = CBool(chkHotkeyOff.CheckState)
    End Sub

    ''' <summary>
    ''' Marking every key press as handled discards typed characters, so the path boxes cannot be
    ''' edited from the keyboard. The same holds for the three handlers below.
    ''' </summary>
    Private Sub txtLogFileLocation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLogFileLocation.KeyPress
        e.Handled = True
    End Sub
    Private Sub txtParameterSetDataFilelocation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtParameterSetDataFilelocation.KeyPress
        e.Handled = True
    End Sub

    Private Sub txtProcessCycleDataFilelocation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProcessCycleDataFilelocation.KeyPress
        e.Handled = True
    End Sub

    Private Sub txtVisionDataFilelocation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtVisionDataFilelocation.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' A hidden maintenance unlock. Double-clicking the picture opens a modal password dialog, and
    ''' only an OK with the matching phrase shows the maintenance panel and its diode controls. Any
    ''' other result leaves the form as it was.
    ''' </summary>
    Private Sub picSecureFeatures_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSecureFeatures.DoubleClick
        Dim frmPassword As New frmPassword

        frmPassword.ShowDialog(Me)
        If frmPassword.DialogResult = Windows.Forms.DialogResult.OK Then
            If (frmPassword.txtPassword.Text = "Ford Prefect") Then
                HideAllPanels()
                panMaintenance.Visible = True
                chkShowDiodeLifeMeter.Visible = True
                chkEnableDiodeCalibrationWarning.Visible = True
                nudDiodeCalibrationInterval.Visible = True
                labDiodeCalibrationInterval.Visible = True
                labDays.Visible = True
            End If
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here once
        ' its text has been read.
        frmPassword.Dispose()

    End Sub

    ''' <summary>
    ''' Hides all eight panels so the caller can then show exactly one. Any panel added to the form
    ''' must also be added here, or it will stay visible behind the others.
    ''' </summary>
    Private Sub HideAllPanels()
        panLanguage.Visible = False
        panPasswords.Visible = False
        panApplication.Visible = False
        panCommunications.Visible = False
        panHistory.Visible = False
        panFeatures.Visible = False
        panMaintenance.Visible = False
        panFileLocations.Visible = False
    End Sub

    ''' <summary>
    ''' Handles Click rather than CheckedChanged, so the programmatic set in frmOptions_Load does
    ''' not switch debug mode or save. By the time Click fires, Checked already holds the new state.
    ''' The serial debug output changes at once, and the setting is saved immediately.
    ''' </summary>
    Private Sub chkDebugWindow_Click(sender As Object, e As EventArgs) Handles chkDebugWindow.Click
        If chkDebugWindow.Checked Then
            frmStart.LaserServerConnection.SerialConnection.EnableDebug(True)
            My.Settings.Item("ShowDebug") = True
        Else
            frmStart.LaserServerConnection.SerialConnection.EnableDebug(False)
            My.Settings.Item("ShowDebug") = False
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Applies the interval straight to frmStart on every change, including the change caused by
    ''' loading the form, with no wait for OK.
    ''' </summary>
    Private Sub udInterval_ValueChanged(sender As Object, e As EventArgs) Handles udInterval.ValueChanged

        frmStart.SetSchedulerInterval(CType(udInterval.Value, Double))
    End Sub

    ''' <summary>
    ''' Rechecks the typed text on every change against a fixed set of codes. The debug and dev-tool
    ''' panels stay visible only while the text matches exactly, and any further edit hides them
    ''' again.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles txtDebugPwd.TextChanged
        If (txtDebugPwd.Text = "3Je8" Or txtDebugPwd.Text = "H36V" Or txtDebugPwd.Text = "AsEY") Then
            tblDebugPanel.Visible = True
            tbDevToolPanel.Visible = True
        Else
            tblDebugPanel.Visible = False
            tbDevToolPanel.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same Click pattern as chkDebugWindow_Click. It only persists the flag, which frmOptions_Load
    ''' reads back into this check box the next time the form opens.
    ''' </summary>
    Private Sub chbDevTools_Click(sender As Object, e As EventArgs) Handles chbDevTools.Click
        If chbDevTools.Checked Then
            My.Settings.Item("ShowDevTools") = True
        Else
            My.Settings.Item("ShowDevTools") = False
        End If
        My.Settings.Save()
    End Sub
End Class
