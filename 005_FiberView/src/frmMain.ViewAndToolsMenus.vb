Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "View menu"
    ''' <summary>
    ''' The laser status form is a window of its own in both modes. Advanced mode shows the hidden
    ''' instance made by InitialisePanels, so its alarm history is kept; Basic mode opens and
    ''' closes one below the main window, as the other View items do.
    ''' </summary>
    Private Sub msmView_Display_LaserStatus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles msmView_Display_LaserStatus.Click
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                If frmNewLaserStatus Is Nothing OrElse frmNewLaserStatus.IsDisposed Then frmNewLaserStatus = New frmLaserStatus
                frmNewLaserStatus.Show()
                frmNewLaserStatus.BringToFront()

            Case eProgramDisplayModes.Basic
                If msmView_Display_LaserStatus.Checked Then
                    msmView_Display_LaserStatus.Checked = False
                    frmNewLaserStatus.Dispose()
                Else
                    frmNewLaserStatus = New frmLaserStatus
                    frmNewLaserStatus.Left = Me.Left
                    frmNewLaserStatus.Top = Me.Top + Me.Height
                    msmView_Display_LaserStatus.Checked = True
                    frmNewLaserStatus.Show()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The controller's own event log, a Maintenance view like the program's logs.
    ''' </summary>
    Private Sub msmEventLogs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles msmEventLogs.Click
        If NoPermisionAtThisAccessLevel(eAccessLevels.Maintenance, Me) Then Exit Sub 'If not Maintenance access then exit
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                ChangeMainViewPanelDisplay(New frmEventLogs)

            Case eProgramDisplayModes.Basic
                If msmEventLogs.Checked Then
                    msmEventLogs.Checked = False
                    frmNewEventLogs.Dispose()
                Else
                    frmNewEventLogs = New frmEventLogs
                    frmNewEventLogs.Left = Me.Left
                    frmNewEventLogs.Top = Me.Top + Me.Height
                    msmEventLogs.Checked = True
                    frmNewEventLogs.Show()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Power or energy on the status screens; they read strDataDisplay on every tick and
    ''' UpdateMenuStrip ticks the matching item. The choice is kept per laser in the registry.
    ''' </summary>
    Private Sub msmView_DisplayValue_Power_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmView_DisplayValue_Power.Click, msmView_DisplayValue_Energy.Click
        strDataDisplay = If(sender Is msmView_DisplayValue_Energy, "Energy", "Power")
        SaveDisplaySetting("DataDisplay", strDataDisplay)
    End Sub

    ''' <summary>
    ''' Watts shown with no or one decimal place (read by getFormattedLaserPower, style 130).
    ''' </summary>
    Private Sub msmView_NoDecimalPlaces_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmView_NoDecimalPlaces.Click, msmView_DecimalPlaces.Click
        strWattsDisplayDecimalPlace = If(sender Is msmView_DecimalPlaces, "1", "0")
        msmView_DecimalPlaces.Checked = (strWattsDisplayDecimalPlace = "1")
        msmView_NoDecimalPlaces.Checked = Not msmView_DecimalPlaces.Checked
        SaveDisplaySetting("WattsDisplayDecimalPlace", strWattsDisplayDecimalPlace)
    End Sub

    ''' <summary>
    ''' Joules shown with two or three decimal places (read by getFormattedLaserEnergy).
    ''' </summary>
    Private Sub msmView_Display2DecimalPlaces_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmView_Display2DecimalPlaces.Click, msmView_Display3DecimalPlaces.Click
        strJoulesDisplayDecimalPlace = If(sender Is msmView_Display3DecimalPlaces, "3", "2")
        msmView_Display3DecimalPlaces.Checked = (strJoulesDisplayDecimalPlace = "3")
        msmView_Display2DecimalPlaces.Checked = Not msmView_Display3DecimalPlaces.Checked
        SaveDisplaySetting("JoulesDisplayDecimalPlace", strJoulesDisplayDecimalPlace)
    End Sub

    Private Sub SaveDisplaySetting(ByVal name As String, ByVal value As String)
        My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", name, value)
    End Sub

    ''' <summary>
    ''' ChangeColorOfFormText recolours the open screens and stores the colour as TextColour.
    ''' </summary>
    Private Sub msmView_ChangeTextColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmView_ChangeTextColor.Click
        changeTextColourDial.Color = currentFormTextColor
        If changeTextColourDial.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            currentFormTextColor = changeTextColourDial.Color
            ChangeColorOfFormText(currentFormTextColor)
        End If
    End Sub

    ''' <summary>
    ''' Takes the laser modules form back into the main view panel when its Dock item is used;
    ''' the form has already hidden itself and dropped its border.
    ''' </summary>
    Private Sub frmNewLaserModules_FormModulesDocked(ByVal sender As Object, ByVal e As System.EventArgs) Handles frmNewLaserModules.FormModulesDocked
        ChangeMainViewPanelDisplay(frmNewLaserModules)
    End Sub
#End Region

#Region "File and Tools menus"
    ''' <summary>
    ''' Clone Laser: reads the laser's user settings into a .lab file.
    ''' </summary>
    Private Sub msmTools_BackUpLaser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmTools_BackUpLaser.Click
        If NoPermisionAtThisAccessLevel(eAccessLevels.Maintenance, Me) Then Exit Sub
        Dim f As New cloneLaserUserSettings(True)
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Write Cloned Data To Laser: opens a .lab file and writes it to the laser.
    ''' </summary>
    Private Sub msmFile_Open_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmFile_Open.Click
        If NoPermisionAtThisAccessLevel(eAccessLevels.Maintenance, Me) Then Exit Sub
        Dim f As New cloneLaserUserSettings(False)
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' The tool windows below are single instances, shown again while they are open.
    ''' </summary>
    Private Sub msmTools_SoakAndCycle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmTools_SoakAndCycle.Click
        If NoPermisionAtThisAccessLevel(eAccessLevels.Maintenance, Me) Then Exit Sub
        If frmSoakAndCycle Is Nothing OrElse frmSoakAndCycle.IsDisposed Then frmSoakAndCycle = New FrmSoakAndCycle
        ShowToolForm(frmSoakAndCycle)
    End Sub

    Private Sub msmTools_PierceDetect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles msmTools_PierceDetect.Click
        If NoPermisionAtThisAccessLevel(eAccessLevels.Programmer, Me) Then Exit Sub
        If frmPierceDetect Is Nothing OrElse frmPierceDetect.IsDisposed Then frmPierceDetect = New frmPierceDetect
        ShowToolForm(frmPierceDetect)
    End Sub

    ''' <summary>
    ''' The form itself asks for the "dPOWER" unlock code before a calibration can run.
    ''' </summary>
    Private Sub tsPowerCalibration_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsPowerCalibration.Click
        If NoPermisionAtThisAccessLevel(eAccessLevels.Maintenance, Me) Then Exit Sub
        If frmPowerCal Is Nothing OrElse frmPowerCal.IsDisposed Then frmPowerCal = New frmPowerCal
        ShowToolForm(frmPowerCal)
    End Sub

    Private Sub tsPowerCalibrationSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsPowerCalibrationSettings.Click
        If NoPermisionAtThisAccessLevel(eAccessLevels.Maintenance, Me) Then Exit Sub
        Dim f As New frmPowerCalSettings
        f.ShowDialog()
    End Sub

    Private Sub tsTempCompConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsTempCompConfig.Click
        If NoPermisionAtThisAccessLevel(eAccessLevels.Maintenance, Me) Then Exit Sub
        If frmTempCompConfig Is Nothing OrElse frmTempCompConfig.IsDisposed Then frmTempCompConfig = New frmTempCompConfig
        ShowToolForm(frmTempCompConfig)
    End Sub

    Private Sub ShowToolForm(ByVal f As Form)
        f.Show()
        f.BringToFront()
    End Sub

    ''' <summary>
    ''' Shown once the development tools are enabled in Options: opens the communications debug
    ''' window.
    ''' </summary>
    Private Sub tsDevelopmentTools_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsDevelopmentTools.Click
        If NoPermisionAtThisAccessLevel(eAccessLevels.Maintenance, Me) Then Exit Sub
        frmStart.LaserServerConnection.SerialConnection.EnableDebug(True)
    End Sub
#End Region

#Region "Control bar"
    ''' <summary>
    ''' Sends the laser's reset, which clears a latched interlock once its cause has gone.
    ''' </summary>
    Private Sub tsmBtnInterlockReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmBtnInterlockReset.Click
        frmStart.ExecuteSingleCommunicationsTask("ResetSystem")
    End Sub
#End Region

End Class
