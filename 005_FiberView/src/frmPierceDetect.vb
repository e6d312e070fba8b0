' Displays and edits the pierce detect settings: threshold in percent, sample time and timeout
' period in milliseconds. Loading the form sets the spinner limits from the laser spec, requests
' the process monitoring config and starts two timers. The read timer refreshes the read-only
' labels from LaserData on every tick. The update timer copies the same values into the editable
' spinners for a limited run of ticks and then stops. The Set button sends the spinner values and
' restarts that run so the spinners reload what was read back.
Option Strict On
Option Explicit On

Imports LaserDefs.modLaserDefs

Public Class frmPierceDetect
    ''' <summary>
    ''' Counts update-timer ticks since load or the last Set: tick 0 requests a read, ticks 1 to 9
    ''' copy values into the spinners, and tick 10 disables the timer.
    ''' </summary>
    Private updateSetCount As Integer = 0
    Private DSPVersion As String = ""
    Private Sub WriteLanguageStringsAuto()
        Label1.Text = My.Resources.FiberViewResource.rs_PierceDetectThreshold
        Label2.Text = My.Resources.FiberViewResource.rs_SampleTimeMs
        Label3.Text = My.Resources.FiberViewResource.rs_TimePeriodMs
        Label4.Text = My.Resources.FiberViewResource.rs_Set
        Label5.Text = My.Resources.FiberViewResource.rs_Read

        ' These defaults show only until the first read tick overwrites them from LaserData.
        lblPDThreshold.Text = "100"
        lblPDSampleTime.Text = "20"
        lblPDTimeoutPeriod.Text = "5000"

        Label9.Text = "%"
        Label10.Text = "(ms)"
        Label11.Text = "(ms)"
        Label6.Text = "(ms)"
        Label7.Text = "(ms)"
        Label8.Text = "%"


        btnSetPierceDetect.Text = My.Resources.FiberViewResource.rs_Set

        Text = My.Resources.FiberViewResource.rs_PierceDetect
    End Sub

    Private Sub frmPierceDetect_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' High-spec units allow sample times up to 500 ms and timeouts up to 60000 ms, against 20
        ' and 5000 otherwise; the tooltips give the minimum as 1 ms.
        If clsLaserSpec.booHighSpecPierceDetectAvailable = True Then
            udPDSampleTime.Maximum = 500
            ToolTip.SetToolTip(udPDSampleTime, "MIN = 1, MAX = 500 in 1ms increments")

            udPDTimeoutPeriod.Maximum = 60000
            ToolTip.SetToolTip(udPDTimeoutPeriod, "MIN = 1, MAX = 60000 in 1ms increments")


        Else

            udPDSampleTime.Maximum = 20
            ToolTip.SetToolTip(udPDSampleTime, "MIN = 1, MAX = 20 in 1ms increments")

            udPDTimeoutPeriod.Maximum = 5000
            ToolTip.SetToolTip(udPDTimeoutPeriod, "MIN = 1, MAX = 5000 in 1ms increments")

        End If


        WriteLanguageStringsAuto()
        frmStart.ExecuteSingleCommunicationsTask("ReadProcessMonitoringConfig,0")
        ' Resetting to 0 makes the first update tick issue a fresh read before any spinner is
        ' overwritten.
        updateSetCount = 0
        tmrUpdateSetValues.Enabled = True
        tmrPierceDetectRead.Enabled = True
    End Sub

    Private Sub frmPierceDetect_FormClosed(sender As System.Object, e As System.EventArgs) Handles Me.FormClosed
        ' Stops both timers so no further reads or control updates run once the form has closed.
        tmrUpdateSetValues.Enabled = False
        tmrPierceDetectRead.Enabled = False
    End Sub

    Private Sub tmrPierceDetectRead_Tick(sender As System.Object, e As System.EventArgs) Handles tmrPierceDetectRead.Tick
        frmStart.ReadProcessMonitoringConfig()
        frmStart.ExecuteSingleCommunicationsTask("ReadProcessMonitoringConfig,0")
        lblPDThreshold.Text = CStr(frmStart.LaserServerConnection.LaserData.RedPower_PierceDetectThresh)
        lblPDSampleTime.Text = CStr(frmStart.LaserServerConnection.LaserData.RedPower_PierceSampleTime)
        lblPDTimeoutPeriod.Text = CStr(frmStart.LaserServerConnection.LaserData.RedPower_PierceTimeoutPeriod)
    End Sub

    Private Sub tmrUpdateSetValues_Tick(sender As System.Object, e As System.EventArgs) Handles tmrUpdateSetValues.Tick
        If updateSetCount = 0 Then
            frmStart.ReadProcessMonitoringConfig()
            frmStart.ExecuteSingleCommunicationsTask("ReadProcessMonitoringConfig,0")
        ElseIf updateSetCount >= 10 Then
            tmrUpdateSetValues.Enabled = False
        Else
            udPDThreshold.Text = CStr(frmStart.LaserServerConnection.LaserData.RedPower_PierceDetectThresh)
            udPDSampleTime.Text = CStr(frmStart.LaserServerConnection.LaserData.RedPower_PierceSampleTime)
            udPDTimeoutPeriod.Text = CStr(frmStart.LaserServerConnection.LaserData.RedPower_PierceTimeoutPeriod)

        End If
            ' This also runs on the tick that disables the timer, so the count rests at 11 until
            ' Load or Set resets it.
            updateSetCount += 1

    End Sub

    Private Sub btnSetPierceDetect_Click(sender As System.Object, e As System.EventArgs) Handles btnSetPierceDetect.Click
            ' Spinner text is sent as-is, comma-separated; for example 100, 20 and 5000 give
            ' "SetProcessMonitoringConfig,0,100,20,5000".
            frmStart.ExecuteSingleCommunicationsTask("SetProcessMonitoringConfig,0," & udPDThreshold.Text & "," & udPDSampleTime.Text & "," & udPDTimeoutPeriod.Text)
            ' Restarting the update cycle reloads the spinners with the values read back after the
            ' set.
            updateSetCount = 0
            tmrUpdateSetValues.Enabled = True
    End Sub
End Class
