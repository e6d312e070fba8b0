' Runs the application's tray-resident window: it shows version, model and network ID labels,
' keeps the View and Level menu check marks in step with the program-wide display mode and access
' level, and lets the user change either one. The timer started at load refreshes the check marks,
' and the menu handlers write their changes to the same globals and to the per-serial-number
' Config registry key. Resizing and the tray icon's double-click work together to hide the window
' from the taskbar when minimized and bring it back in its earlier state.
Imports FiberViewClassLib
Friend Class frmSysTray
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies BaseCurrentUserKey, the first part of every registry path written below.
    ''' </summary>
    Private BrandString As New clsBrandingStrings

    ''' <summary>
    ''' Last non-minimized window state, restored by the tray icon double-click; until a resize
    ''' stores one, it keeps the enum default, Normal.
    ''' </summary>
    Private PreviousWindowsState As System.Windows.Forms.FormWindowState

    ''' <summary>
    ''' Sets the localized caption of every label and menu item; some of these captions are then
    ''' replaced by the Load and Activated handlers.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()
        Me.Text = My.Resources.FiberViewResource.rs_frmSysTray_frmSysTray_T
        Me.LabWarning.Text = My.Resources.FiberViewResource.rs_frmSysTray_LabWarning_T
        Me.LabVersion.Text = My.Resources.FiberViewResource.rs_frmSysTray_LabVersion_T
        Me.LabCompany.Text = My.Resources.FiberViewResource.rs_frmSysTray_LabCompany_T
        Me.LabModel.Text = My.Resources.FiberViewResource.rs_frmSysTray_LabModel_T
        Me.LabCopyright.Text = My.Resources.FiberViewResource.rs_frmSysTray_LabCopyright_T
        Me.labServerLaserNumber.Text = My.Resources.FiberViewResource.rs_frmSysTray_labServerLaserNumber_T
        Me.labServerLaserNumberVal.Text = My.Resources.FiberViewResource.rs_frmSysTray_labServerLaserNumberVal_T
        Me.mnuFile.Text = My.Resources.FiberViewResource.rs_frmSysTray_mnuFile_T
        Me.mnuFileExit.Text = My.Resources.FiberViewResource.rs_frmSysTray_mnuFileExit_T
        Me.mnuLevel.Text = My.Resources.FiberViewResource.rs_frmSysTray_mnuLevel_T
        Me.mnuLevel_Locked.Text = My.Resources.FiberViewResource.rs_frmSysTray_mnuLevel_Locked_T
        Me.mnuLevel_Operator.Text = My.Resources.FiberViewResource.rs_frmSysTray_mnuLevel_Operator_T
        Me.mnuLevel_Programmer.Text = My.Resources.FiberViewResource.rs_frmSysTray_mnuLevel_Programmer_T
        Me.mnuLevel_Maintenance.Text = My.Resources.FiberViewResource.rs_frmSysTray_mnuLevel_Maintenance_T
        Me.mnuView.Text = My.Resources.FiberViewResource.rs_frmSysTray_mnuView_T
        Me.mnuView_DisplayMode.Text = My.Resources.FiberViewResource.rs_frmSysTray_mnuView_DisplayMode_T
        Me.mnuView_DisplayMode_Advanced.Text = My.Resources.FiberViewResource.rs_frmSysTray_mnuView_DisplayMode_Advanced_T
        Me.mnuView_DisplayMode_SysTray.Text = My.Resources.FiberViewResource.rs_frmSysTray_mnuView_DisplayMode_SysTray_T
        Me.mnuView_DisplayMode_Basic.Text = My.Resources.FiberViewResource.rs_frmSysTray_mnuView_DisplayMode_Basic_T

    End Sub

    Private Sub frmSysTray_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        LabVersion.Text = My.Resources.FiberViewResource.rs_frmSysTray_Software_Version____ & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Revision
        LabCopyright.Text = My.Resources.FiberViewResource.rs_frmSysTray_LabCopyright_T_Copyright___2007
        LabWarning.Text = My.Resources.FiberViewResource.rs_frmSysTray_LabWarning_T_Warning___This_computer_program_is_protected_by_copyright_law
        labServerLaserNumber.Text = My.Resources.FiberViewResource.rs_frmSysTray_labServerLaserNumber_T_Laser_Network_ID_Number__

    End Sub

    Private Sub frmSysTray_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Must come first, because the next two lines overwrite the placeholder captions it sets
        ' for the model and network ID values.
        WriteLanguageStringsAuto()

        LabModel.Text = strLaserName
        labServerLaserNumberVal.Text = bytLaserNetworkIDNumber.ToString()

        ' Starts the menu check-mark refresh only once the captions are in place.
        tmrUpdateDisplay.Enabled = True

    End Sub

    Private Sub frmSysTray_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

        If Me.WindowState = FormWindowState.Minimized Then
            ' Minimizing hides the taskbar button, so the tray icon becomes the only way to
            ' restore the window.
            ShowInTaskbar = False
        Else
            ' Only non-minimized states are stored, so a later restore never sets the window back
            ' to Minimized.
            PreviousWindowsState = Me.WindowState

        End If

    End Sub

    ''' <summary>
    ''' Every close request is cancelled except at Windows session end, including the Me.Close()
    ''' calls in the exit paths below.
    ''' The close box only minimizes the window, and the tray icon stays as the way back.
    ''' </summary>
    Private Sub frmSysTray_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = CloseReason.WindowsShutDown Then Exit Sub

        ' Cancelling first means the minimize below replaces the close.
        e.Cancel = True

        Me.WindowState = FormWindowState.Minimized

    End Sub

    Private Sub tmrUpdateDisplay_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrUpdateDisplay.Tick

        ' A display mode outside the three cases leaves the existing check marks as they were.
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                Me.mnuView_DisplayMode_Advanced.Checked = True
                Me.mnuView_DisplayMode_SysTray.Checked = False
                Me.mnuView_DisplayMode_Basic.Checked = False
            Case eProgramDisplayModes.SystemTray
                Me.mnuView_DisplayMode_Advanced.Checked = False
                Me.mnuView_DisplayMode_SysTray.Checked = True
                Me.mnuView_DisplayMode_Basic.Checked = False
            Case eProgramDisplayModes.Basic
                Me.mnuView_DisplayMode_Advanced.Checked = False
                Me.mnuView_DisplayMode_SysTray.Checked = False
                Me.mnuView_DisplayMode_Basic.Checked = True
        End Select

        ' All four are cleared before one is set, so an access level matching no case leaves no
        ' item checked.
        mnuLevel_Locked.Checked = False
        mnuLevel_Operator.Checked = False
        mnuLevel_Programmer.Checked = False
        mnuLevel_Maintenance.Checked = False

        Select Case shoCurrentAccessLevel
            Case eAccessLevels.Locked
                mnuLevel_Locked.Checked = True
            Case eAccessLevels.Operator
                mnuLevel_Operator.Checked = True
            Case eAccessLevels.Programmer
                mnuLevel_Programmer.Checked = True
            Case eAccessLevels.Maintenance
                mnuLevel_Maintenance.Checked = True
        End Select

    End Sub

    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click

        ' Nothing happens unless the user answers Yes.
        If MessageBox.Show(My.Resources.FiberViewResource.rs_frmSysTray_Are_you_sure_you_want_to_quit_, My.Resources.FiberViewResource.rs_frmSysTray_Exit_Program, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            ' ShutDown runs before the form is closed and disposed.
            ShutDown()
            Me.Close()
            Dispose()

        End If
    End Sub

    Public Sub mnuLevel_Locked_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLevel_Locked.Click

        ' Each level handler passes its own password and its own event number; ChangeAccessLevel
        ' stores the number in shoEventNum before calling TrapEvents.
        ChangeAccessLevel(eAccessLevels.Locked, strLockoutPassword, 105)

    End Sub

    Public Sub mnuLevel_Maintenance_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLevel_Maintenance.Click

        ChangeAccessLevel(eAccessLevels.Maintenance, strMaintenancePassword, 108)

    End Sub

    Public Sub mnuLevel_Operator_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLevel_Operator.Click

        ChangeAccessLevel(eAccessLevels.Operator, strOperatorPassword, 106)

    End Sub

    Public Sub mnuLevel_Programmer_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuLevel_Programmer.Click

        ChangeAccessLevel(eAccessLevels.Programmer, strProgrammerPassword, 107)

    End Sub

    Private Sub mnuView_DisplayMode_Advanced_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuView_DisplayMode_Advanced.Click
        ' Exits without change when NoPermisionAtThisAccessLevel returns True for the Maintenance
        ' level, as the other two display-mode handlers also do.
        If NoPermisionAtThisAccessLevel(eAccessLevels.Maintenance, Me) Then Exit Sub

        eProgramDisplayMode = eProgramDisplayModes.Advanced
        ' Unlike the SysTray and Basic handlers, Advanced goes through SetDisplayMode, which also
        ' offers an immediate restart.
        SetDisplayMode()
    End Sub

    Private Sub mnuView_DisplayMode_SysTray_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuView_DisplayMode_SysTray.Click
        If NoPermisionAtThisAccessLevel(eAccessLevels.Maintenance, Me) Then Exit Sub

        eProgramDisplayMode = eProgramDisplayModes.SystemTray
        ' Only the stored value changes here; the message tells the user that the new mode applies
        ' after restart.
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "ProgramDisplayMode", eProgramDisplayMode)
        MessageBox.Show(My.Resources.FiberViewResource.rs_frmSysTray_New_settings_will_be_applied_when_FibreView_is_restarted, My.Resources.FiberViewResource.rs_frmSysTray_Settings_Changed, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub mnuView_DisplayMode_Basic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuView_DisplayMode_Basic.Click
        If NoPermisionAtThisAccessLevel(eAccessLevels.Maintenance, Me) Then Exit Sub

        eProgramDisplayMode = eProgramDisplayModes.Basic
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "ProgramDisplayMode", eProgramDisplayMode)
        MessageBox.Show(My.Resources.FiberViewResource.rs_frmSysTray_New_settings_will_be_applied_when_FibreView_is_restarted, My.Resources.FiberViewResource.rs_frmSysTray_Settings_Changed, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub SetDisplayMode()
        ' Persists the mode under the serial number's Config key before asking about a restart, so
        ' it is saved whether the user answers Yes or No.
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "ProgramDisplayMode", eProgramDisplayMode)

        If MessageBox.Show(My.Resources.FiberViewResource.rs_frmFibreViewSettings_New_settings_will_be_applied_when_FiberView_is_restarted_ & My.Resources.FiberViewResource.rs_frmFibreViewSettings_Do_you_want_to_restart_now_, My.Resources.FiberViewResource.rs_frmFibreViewSettings_Settings_Changed, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            ' Same shutdown sequence as File > Exit, but without that handler's quit confirmation.
            ShutDown()
            Me.Close()
            Dispose()
        End If


    End Sub


    ''' <summary>
    ''' Requested level, expected password and event number come from the calling menu handler;
    ''' nothing changes unless the password dialog returns OK and the text matches.
    ''' </summary>
    Private Sub ChangeAccessLevel(ByVal shoRequestedLevel As Short, ByVal strRequestedLevelPassword As String, ByVal shoChangeEventNumber As Short)
        Dim frmPassword As New frmPassword

        ' Modal with this form as owner, so the code below runs only after the dialog closes.
        frmPassword.ShowDialog(Me)

        ' A cancelled dialog falls through silently, with no error message.
        If frmPassword.DialogResult = Windows.Forms.DialogResult.OK Then

            ' Plain string equality against the stored password for the requested level.
            If frmPassword.txtPassword.Text = strRequestedLevelPassword Then
                shoCurrentAccessLevel = shoRequestedLevel
                shoEventNum = shoChangeEventNumber
                ' shoEventNum must be set before TrapEvents runs, since the number is handed over
                ' through that shared field rather than as an argument.
                TrapEvents()
                ' Persists the new level under the same per-serial-number Config key that the
                ' display mode uses.
                My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "CurrentAccessLevel", shoCurrentAccessLevel)
            Else
                MessageBox.Show(My.Resources.FiberViewResource.rs_frmSysTray_Password_is_not_correct)
            End If

        End If

        ' The dialog is disposed on every path, since ShowDialog forms are not disposed when they
        ' close.
        frmPassword.Dispose()

    End Sub
    Private Sub ntfIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ntfIcon.DoubleClick

        ' Undoes the taskbar hiding done by the Resize handler.
        Me.ShowInTaskbar = True
        Me.WindowState = PreviousWindowsState
        ' Brings the window to the front only after it has left the minimized state.
        If Not Me.WindowState = FormWindowState.Minimized Then Me.Activate()

    End Sub

End Class
