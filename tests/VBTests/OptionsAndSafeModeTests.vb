Imports PRIRIVIK
Imports Xunit
Imports Res = My.Resources.FiberViewResource

''' <summary>
''' Tools > Options and Tools > Safe Mode Recovery on the simulated laser: what each changes, and
''' the main window usable again once the modal window is closed.
''' </summary>
Public Class OptionsAndSafeModeTests

    <Fact>
    Public Sub OptionsChangeTheMaintenancePasswordThatAccessLevelAccepts()
        Dim main As FiberView.frmMain = MainOn("Cased")
        ' The start's loading of the laser's saved settings, which Options shows.
        Run("modSubroutines", "OpenNewLaserType", False)
        ' Reading Handle makes WinForms create the window's handle, so the menu clicks below act
        ' on a live window.
        Assert.NotEqual(IntPtr.Zero, main.Handle)
        Dim desktop As Form = VisibleWindow()
        Dim oldPassword As Object = Setting("modAppDefs", "strMaintenancePassword")
        ' The laser's Config key is keyed by its serial number; CreateSubKey opens it or creates
        ' it, and the value read here is put back in the Finally block.
        Dim config As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(FiberViewClassLib.clsBrandingStrings.SoftwareSubKey & FiberView.frmStart.LaserServerConnection.LaserData.strSerialNumber & "\Config")
        Dim oldSaved As Object = config.GetValue("MaintenancePassword")
        ' A known starting password makes the refusal below depend only on the edit made through
        ' Options.
        SetSetting("modAppDefs", "strMaintenancePassword", "Maint-old")
        Try
            ' Each answer is set up before the click that opens the window it acts on. This first
            ' Options visit is only cancelled, and the next assertion checks that the main window
            ' is enabled again afterwards.
            Answer(Act(Of FiberView.frmFibreViewSettings)(Sub(f) Click(f, "btnCancel")))
            Click(main, "msmTools_Options")
            Assert.True(desktop.Enabled)
            ' These three answers run in order: pick the Passwords node and press Edit, fill in
            ' and confirm the edit-password dialog, then press OK on the settings window.
            Answer(Act(Of FiberView.frmFibreViewSettings)(Sub(f)
                                                               Dim tree As TreeView = Member(f, "TreeView1")
                                                               tree.SelectedNode = tree.Nodes.Find("tv1Passwords", True).Single()
                                                               Click(f, "btnEditMaintenancePass")
                                                           End Sub),
                   Function(f)
                       ' It returns False for any window whose title is not the edit-password
                       ' caption, so only that dialog gets the new text.
                       If f.Text <> Res.rs_frmFibreViewSettings_Edit_Password Then Return False
                       Find(Of TextBox)(f).Text = "Maint-20"
                       Return Press(f.Text, "OK")(f)
                   End Function,
                   Act(Of FiberView.frmFibreViewSettings)(Sub(f) Click(f, "btnOK")))
            Click(main, "msmTools_Options")
            Assert.True(desktop.Enabled)
            ' Access Level > Maintenance asks for the password: the old one is refused, the new one
            ' accepted.
            SetSetting("modAppDefs", "shoCurrentAccessLevel", CShort(1))
            ' This answers the password prompt with the old password and then dismisses the
            ' Incorrect Password message; refused collects what the answers met.
            Dim refused As List(Of String) = Answer(Enter("Maint-old"),
                                                    Press(Res.rs_frmMain_Incorrect_Password, "OK"))
            Click(main, "msmConfiguration_AccessLevel_Maintenance")
            ' After the refusal the level stays at 1, which was set just above.
            Assert.Equal(1S, Setting("modAppDefs", "shoCurrentAccessLevel"))
            Answer(Enter("Maint-20"))
            Click(main, "msmConfiguration_AccessLevel_Maintenance")
            ' The new password takes the level from 1 to 3.
            Assert.Equal(3S, Setting("modAppDefs", "shoCurrentAccessLevel"))
            ' Of the two attempts, only the first produced an incorrect-password message.
            Assert.Single(refused)
        Finally
            SetSetting("modAppDefs", "strMaintenancePassword", oldPassword)
            ' A value that was absent before the test is removed; passing False to DeleteValue
            ' keeps it from throwing if the value is already gone.
            If oldSaved Is Nothing Then config.DeleteValue("MaintenancePassword", False) Else config.SetValue("MaintenancePassword", oldSaved)
            main.Dispose()
            desktop.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SafeModeRecoveryIsRefusedInOffAndRecoversInStandby()
        Dim main As FiberView.frmMain = MainOn("Cased")
        Assert.NotEqual(IntPtr.Zero, main.Handle)
        Dim desktop As Form = VisibleWindow()
        Dim server As LaserServer = FiberView.frmStart.LaserServerConnection
        ' The simulated laser's state object is reached through private members and used
        ' late-bound as Object.
        Dim laser As Object = Member(Member(Member(Member(server.SerialConnection.GetCommsController, "MINETRODLL"), "simLaser"), "SimLaserComms"), "laser")
        ' The laser starts with SafeModeState 1, and a successful recovery is checked below by it
        ' reading 0.
        laser.SafeModeState = CByte(1)
        Setting("modAppDefs", "shutterControl").booShutterFitted = False
        ' Leaving the standby flag False makes the first Safe Mode Recovery attempt end in the Not
        ' in Standby message.
        SetSetting("modLaserDefs", "booLaserInStandby", False)
        Dim seen As List(Of String) = Answer(Press(Res.rs_frmMain_Not_in_Standby, "OK"))
        Click(main, "msmTools_SafeModeRecovery")
        ' The recorded text is the message's caption, then ": ", then its body.
        Assert.Equal({Res.rs_frmMain_Not_in_Standby & ": " & Res.rs_frmMain_The_Laser_must_be_in_Standby_to_run_the_Safe_Mode_recovery_utility_}, seen)

        server.SerialConnection.ExecuteSingleCommunicationsTask("SetLaserStandby")
        ' The test polls for up to 3000 ms until the simulator has acted on the standby command,
        ' and only then sets the program's standby flag to match.
        Assert.True(WaitFor(Function() CInt(laser.LaserState) = 2, 3000))
        SetSetting("modLaserDefs", "booLaserInStandby", True)
        ' The active set that frmMain copies from the laser; 0 stands for safe mode.
        Setting("modLaserDefs", "clsActiveSet").objActual = 1
        ' The Exit answer waits until the status label reports recovery, so the form is not closed
        ' before the recovery finishes.
        seen = Answer(Act(Of FiberView.frmSafeModeRecovery)(Sub(f) Click(f, "btnRecover")),
                      Press(Res.rs_frmSafeModeRecovery_Laser_Turning_ON_, "OK"),
                      Act(Of FiberView.frmSafeModeRecovery)(Sub(f) Click(f, "btnExit"), Function(f) Member(f, "labStatus").Text = Res.rs_Recovered_from_safe_mode))
        Click(main, "msmTools_SafeModeRecovery")
        Assert.Single(seen)
        Assert.Equal(0, CInt(laser.SafeModeState))
        Assert.True(desktop.Enabled)
        main.Dispose()
        desktop.Dispose()
    End Sub

    ' The diode-calibration reminder is set on the Maintenance panel that the secure-features
    ' double-click opens, and the main window's minute tick shows it once a calibration is due.
    <Fact>
    Public Sub DiodeCalibrationReminderSetInOptionsAppearsWhenDue()
        Connect("Rack", "REMINDER")
        Run("modSubroutines", "OpenNewLaserType", False)
        Dim main As New FiberView.frmMain
        Assert.NotEqual(IntPtr.Zero, main.Handle)
        Try
            ' The double-click handler is called directly. The entered text answers the prompt it
            ' raises, and the last answer acts only once the Maintenance panel is visible.
            Dim seen As List(Of String) = Answer(Act(Of FiberView.frmFibreViewSettings)(Sub(f) Run(f, "picSecureFeatures_DoubleClick", f, EventArgs.Empty)),
                                                 Enter("Ford Prefect"),
                                                 Act(Of FiberView.frmFibreViewSettings)(Sub(f)
                                                                                            Member(f, "chkEnableDiodeCalibrationWarning").Checked = True
                                                                                            Member(f, "nudDiodeCalibrationInterval").Value = 45
                                                                                            Click(f, "btnOK")
                                                                                        End Sub, Function(f) Member(f, "panMaintenance").Visible))
            Click(main, "msmTools_Options")
            Dim interval As Decimal
            ' Options is opened again and only cancelled, to read back the interval that the
            ' earlier OK stored.
            Answer(Act(Of FiberView.frmFibreViewSettings)(Sub(f)
                                                               interval = Member(f, "nudDiodeCalibrationInterval").Value
                                                               Click(f, "btnCancel")
                                                           End Sub))
            Click(main, "msmTools_Options")
            Assert.Empty(seen)
            Assert.Equal(45D, interval)
            SetSetting("modLaserDefs", "booDiodesHaveBeenCalibrated", True)
            ' The last calibration was 45 days ago, the same as the 45-day interval that was set,
            ' so a reminder is due.
            SetSetting("modLaserDefs", "datLastDiodeCalibrationDate", Today.AddDays(-45))
            Dim reminded As Boolean
            Answer(Act(Of FiberView.frmDiodeCalibrationDueWarning)(Sub(f)
                                                                       reminded = True
                                                                       Click(f, "btnOK")
                                                                   End Sub))
            ' The minute tick handler is run at once instead of waiting for the timer, and the
            ' answer above records whether the warning window opened.
            Run(main, "tmrOneMinute_Tick", Nothing, EventArgs.Empty)
            Assert.True(reminded)
        Finally
            ' No later test's main window is reminded.
            SetSetting("modAppDefs", "booDiodeCalibrationWarningEnabled", False)
            ' This flag was set to True above, so it is reset as well.
            SetSetting("modLaserDefs", "booDiodesHaveBeenCalibrated", False)
            main.Dispose()
        End Try
    End Sub

End Class
