Imports Xunit
Imports FiberViewResource = My.Resources.FiberViewResource

''' <summary>
''' The diode-calibration-due reminder: set on the Options Maintenance panel that the secure-features
''' double-click opens, and shown by the main window's minute timer once a calibration is due.
''' </summary>
Public Class DiodeCalibrationReminderTests

    ' Options as Tools > Options opens it, answered with the secure features' password.
    Private Shared Function OptionsWithSecureFeatures() As FiberView.frmFibreViewSettings
        Dim options As New FiberView.frmFibreViewSettings
        options.Show()
        Using New Answerer(FiberViewResource.rs_OK, "Ford Prefect")
            Run(options, "picSecureFeatures_DoubleClick", options, EventArgs.Empty)
        End Using
        Assert.True(DirectCast(Member(options, "panMaintenance"), Panel).Visible)
        Return options
    End Function

    <Fact>
    Public Sub ReminderSetInOptionsAppearsWhenDue()
        Connect("Rack", "I21AREMINDER")
        ' The start's opening of the logs and loading of the laser's saved settings.
        Run("modSubroutines", "OpenNewLaserType", False)
        Dim options As FiberView.frmFibreViewSettings = OptionsWithSecureFeatures()
        DirectCast(Member(options, "chkEnableDiodeCalibrationWarning"), CheckBox).Checked = True
        DirectCast(Member(options, "nudDiodeCalibrationInterval"), NumericUpDown).Value = 45
        DirectCast(Member(options, "btnOK"), Button).PerformClick()
        ' Opened again, the panel shows the interval set.
        options = OptionsWithSecureFeatures()
        Assert.Equal(45D, DirectCast(Member(options, "nudDiodeCalibrationInterval"), NumericUpDown).Value)
        options.Dispose()
        ' A calibration made 45 days ago is due at the next minute tick.
        SetSetting("modLaserDefs", "booDiodesHaveBeenCalibrated", True)
        SetSetting("modLaserDefs", "datLastDiodeCalibrationDate", Today.AddDays(-45))
        Using reminder As New Answerer(FiberViewResource.rs_OK)
            Run(New FiberView.frmMain, "tmrOneMinute_Tick", Nothing, EventArgs.Empty)
            Assert.Contains("frmDiodeCalibrationDueWarning", reminder.Seen)
        End Using
    End Sub
End Class
