''' <summary>
''' Form for reading and editing the laser's power monitor gain and offset and its power calibration
''' factor and offset, using commands sent through frmStart.ExecuteSingleCommunicationsTask. Reads
''' run as a chain of tmrUpdate ticks: the timer's Tag names the next command, each tick sends one
''' command and sets the next Tag, and a tick with any other Tag copies
''' frmStart.LaserServerConnection.LaserData into the labels and spin boxes and re-enables the set
''' buttons. Each set button sends a write, then points Tag at the matching read, so the new value
''' is read back and shown. The monitor offset and calibration controls start hidden and are shown
''' or hidden by unlock requests made through frmEncyptionRequest. tmrHasUnlockCodeExpired polls
''' those request forms for expiry.
''' </summary>
Public Class frmPowerCalSettings
    ''' <summary>
    ''' Indexes into tbl.RowStyles; only powerMonOffsetRow is used, to collapse the monitor offset
    ''' row when it is hidden.
    ''' </summary>
    Dim powerMonOffsetRow As Integer = 3
    Dim powerCalFactorRow As Integer = 6
    Dim powerCalOffsetRow As Integer = 7
    ''' <summary>
    ''' One unlock request form per protected group; the constructor argument tells the three
    ''' requests apart.
    ''' </summary>
    Dim monOffForm As New frmEncyptionRequest("monOff")
    Dim calFacForm As New frmEncyptionRequest("factor")
    Dim calOffForm As New frmEncyptionRequest("calOff")
    ''' <summary>
    ''' When True, the read chain walks through all three reads before refreshing the display; when
    ''' False, it refreshes after the first read.
    ''' </summary>
    Dim readAll As Boolean

    Private Sub frmPowerCalSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Inititailise Visible range of the form
        ShowHidePowMon(False)
        ShowHidePowcalFac(False)
        ShowHidePowcalOff(False)
        ' The expiry poll starts only after an unlock icon is clicked.
        tmrHasUnlockCodeExpired.Stop()

        ' Setup ToolTips
        ToolTip1.SetToolTip(picPowerCalFac, "Unlock Power Calibration Factor")
        ToolTip1.SetToolTip(picPowerCalOff, "Unlock Power Calibration Offset")
        ToolTip1.SetToolTip(picPowerMonOff, "Unlock Power Monitor Offset")

        ' request the current values
        readAll = True
        ' Starts the full read chain; the display is filled in on the tick after the last read.
        tmrUpdate.Tag = "SEND ReadPowerMonitorGain"
        tmrUpdate.Start()
    End Sub

    Private Sub frmPowerCalSettings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A user close needs confirmation because closing stops the expiry poll; any other close
        ' reason stops both timers without asking.
        If e.CloseReason = CloseReason.UserClosing Then
            If MessageBox.Show("You are about to close this form. Any unlock codes still running will be terminated. Do you wish to continue and close the form?", "Information", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                tmrUpdate.Stop()
                tmrHasUnlockCodeExpired.Stop()
            Else
                e.Cancel = True
            End If
        Else
            tmrUpdate.Stop()
            tmrHasUnlockCodeExpired.Stop()
        End If
    End Sub

    Private Sub tmrUpdate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdate.Tick
        ' Stopping first means each tick runs exactly one step, and a branch restarts the timer
        ' only when another step follows.
        tmrUpdate.Stop()

        ' Chain with readAll True: ReadPowerMonitorGain, then zone parameter 5, then zone
        ' parameter 6, then an empty Tag that refreshes the display.
        If tmrUpdate.Tag = "SEND ReadPowerMonitorGain" Then
            'Execute the "ReadPowerMonitorGain" command
            frmStart.ExecuteSingleCommunicationsTask("ReadPowerMonitorGain,1,1")

            ' Set the next phase in the process, then start the timer again
            tmrUpdate.Tag = If(Me.readAll, "SEND ProtectedVariableZoneParameter 5", "")
            ' With readAll False the Tag is now empty, so the next tick goes straight to the
            ' refresh.
            tmrUpdate.Start()
        ElseIf tmrUpdate.Tag = "SEND ProtectedVariableZoneParameter 5" Then
            'Execute the "ReadProtectedVariableZoneParameter" command
            frmStart.ExecuteSingleCommunicationsTask("ReadProtectedVariableZoneParameter,1,1,5")

            ' Set the next phase in the process, then start the timer again
            tmrUpdate.Tag = If(Me.readAll, "SEND ProtectedVariableZoneParameter 6", "")
            tmrUpdate.Start()
        ElseIf tmrUpdate.Tag = "SEND ProtectedVariableZoneParameter 6" Then
            'Execute the "ReadProtectedVariableZoneParameter" command
            frmStart.ExecuteSingleCommunicationsTask("ReadProtectedVariableZoneParameter,1,1,6")

            ' Set the next phase in the process, then start the timer again
            tmrUpdate.Tag = ""
            tmrUpdate.Start()
        Else
            ' Values are initialised, set this to make sure we don't read them all in again
            Me.readAll = False
            ' Update the form with the new values
            Try
                ' Each value sits in its own empty Try, so a failed read or a value the spin box
                ' rejects skips only that label and spin box pair.
                lblPowerMonGainValue.Text = frmStart.LaserServerConnection.LaserData.PowerMonitorGain.ToString
                Me.udPowerMonGain.Value = frmStart.LaserServerConnection.LaserData.PowerMonitorGain
            Catch
            End Try
            Try
                lblPowerMonOffsetValue.Text = frmStart.LaserServerConnection.LaserData.PowerMonitorOffset.ToString
                Me.udPowerMonOffset.Value = frmStart.LaserServerConnection.LaserData.PowerMonitorOffset
            Catch
            End Try
            Try
                lblPowerCalFactorVal.Text = frmStart.LaserServerConnection.LaserData.PowerCalibrationFactor.ToString
                Me.udPowerCalFactor.Value = frmStart.LaserServerConnection.LaserData.PowerCalibrationFactor
            Catch
            End Try
            Try
                lblPowerCalOffsetVal.Text = frmStart.LaserServerConnection.LaserData.PowerCalibrationOffset.ToString
                Me.udPowerCalOffset.Value = frmStart.LaserServerConnection.LaserData.PowerCalibrationOffset.ToString
            Catch
            End Try

            ' This is the only place where the set buttons are enabled again after a write
            ' disables them.
            EnableControlsAfterUpdate()
        End If
    End Sub

    Private Sub btnSetPowerMonitors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetPowerMonitors.Click, btnSetPowerMonitors2.Click
        'Execute the "SetPowerMonitorGain" command
        frmStart.ExecuteSingleCommunicationsTask("SetPowerMonitorGain,1,1," & Me.udPowerMonGain.Value.ToString & "," & Me.udPowerMonOffset.Value.ToString)

        ' Reads back only the monitor gain command, because readAll is normally False by now, and
        ' then refreshes all four values.
        tmrUpdate.Tag = "SEND ReadPowerMonitorGain"
        'disable function
        btnSetPowerMonitors.Enabled = False
        btnSetPowerMonitors2.Enabled = False

        'start timer
        tmrUpdate.Start()
    End Sub

    Private Sub EnableControlsAfterUpdate()
        'enable function
        btnSetPowerMonitors.Enabled = True
        btnSetPowerMonitors2.Enabled = True
        btnSetPowerCalFactor.Enabled = True
        btnSetPowerCalOffset.Enabled = True
    End Sub

    Private Sub tmrHasUnlockCodeExpired_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrHasUnlockCodeExpired.Tick
        ' An expired monitor offset code hides that group, but this poll never shows it again.
        If monOffForm.HasUnlockCodeExpired() Then
            ShowHidePowMon(False)
        Else
        End If
        ' The calibration groups follow their request forms directly: shown while the code is
        ' unexpired, hidden once it expires.
        ShowHidePowcalFac((Not calFacForm.HasUnlockCodeExpired()))
        ShowHidePowcalOff((Not calOffForm.HasUnlockCodeExpired()))
    End Sub

    Private Sub ShowHidePowMon(ByVal show As Boolean)
        lblPowerMonOffset.Visible = show
        lblPowerMonOffsetValue.Visible = show
        udPowerMonOffset.Visible = show
        btnSetPowerMonitors.Visible = show
        If show Then
            ' AutoSize lets the row fit its controls again; hiding sets a fixed height of 0 so the
            ' row takes no space.
            tbl.RowStyles(powerMonOffsetRow).SizeType = SizeType.AutoSize
        Else
            tbl.RowStyles(powerMonOffsetRow).SizeType = SizeType.Absolute
            tbl.RowStyles(powerMonOffsetRow).Height = 0
        End If
    End Sub

    Private Sub ShowHidePowcalFac(ByVal show As Boolean)
        lblPowerCalFactorVal.Visible = show
        udPowerCalFactor.Visible = show
        btnSetPowerCalFactor.Visible = show
        Label4.Visible = show
    End Sub

    Private Sub ShowHidePowcalOff(ByVal show As Boolean)
        lblPowerCalOffsetVal.Visible = show
        udPowerCalOffset.Visible = show
        btnSetPowerCalOffset.Visible = show
        Label5.Visible = show
    End Sub

    Private Sub btnSetPowerCalFactor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetPowerCalFactor.Click
        ' The spin box value is sent in tenths, split into a high byte and a low byte. For
        ' example, 30.0 gives 300, so the high byte is 1 and the low byte is 44. NewValue must lie
        ' in 0 to 65535 for both bytes to fit in Byte.
        Dim NewValue As Integer = Me.udPowerCalFactor.Value * 10
        Dim ValueHigh As Byte = NewValue \ 256
        Dim valueLow As Byte = NewValue - ValueHigh * 256

        'Execute the "SetProtectedVariableZoneParameter" command
        frmStart.ExecuteSingleCommunicationsTask("SetProtectedVariableZoneParameter,1,2,3,4,1,1,5,0,0," & ValueHigh.ToString() & "," & valueLow.ToString())

        'set next command
        tmrUpdate.Tag = "SEND ProtectedVariableZoneParameter 5"
        'disable function
        btnSetPowerCalFactor.Enabled = False
        'start timer
        tmrUpdate.Start()
    End Sub

    Private Sub btnSetPowerCalOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetPowerCalOffset.Click
        ' Same tenths encoding as the calibration factor, but written to zone parameter 6 and read
        ' back from there.
        Dim NewValue As Integer = Me.udPowerCalOffset.Value * 10
        Dim ValueHigh As Byte = NewValue \ 256
        Dim valueLow As Byte = NewValue - ValueHigh * 256

        'Execute the "SetProtectedVariableZoneParameter" command
        frmStart.ExecuteSingleCommunicationsTask("SetProtectedVariableZoneParameter,1,2,3,4,1,1,6,0,0," & ValueHigh.ToString() & "," & valueLow.ToString())

        'set next command
        tmrUpdate.Tag = "SEND ProtectedVariableZoneParameter 6"
        'disable function
        btnSetPowerCalOffset.Enabled = False
        'start timer
        tmrUpdate.Start()
    End Sub

    Private Sub picPowerMonOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPowerMonOff.Click
        ' This request form is reused across clicks, while the calibration icons replace their
        ' form on each click.
        monOffForm.StartRequest()
        monOffForm.BringToFront()
        tmrHasUnlockCodeExpired.Start()
    End Sub

    Private Sub picPowerCalFac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPowerCalFac.Click, lblPowerCalFactor.Click
        ' While a form exists, each click builds a new request form. The expiry poll then checks
        ' the newest request, not an earlier one.
        If Not calFacForm Is Nothing Then
            calFacForm = New frmEncyptionRequest("factor")
        End If
        calFacForm.StartRequest()
        calFacForm.BringToFront()
        tmrHasUnlockCodeExpired.Start()
    End Sub

    Private Sub picPowerCalOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPowerCalOff.Click, lblPowerCalOffset.Click
        If Not calOffForm Is Nothing Then
            calOffForm = New frmEncyptionRequest("calOff")
        End If
        calOffForm.StartRequest()
        calOffForm.BringToFront()
        tmrHasUnlockCodeExpired.Start()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        readAll = True
        ' Sets readAll again, so the refresh runs all three reads rather than only the first.
        tmrUpdate.Tag = "SEND ReadPowerMonitorGain"
        tmrUpdate.Start()
    End Sub
End Class
