Imports FiberView.My.Resources.FiberViewResource

''' <summary>
''' Maintenance screen showing the laser connection's traffic as the comms controller counts it
''' and PRIRIVIK's LaserData holds it: port and baud rate, replies received, message rate,
''' timeouts, CRC errors, failed messages and the scheduler's task list. The counts run from the
''' start of the connection; a 1 s timer refreshes them.
''' </summary>
Public Class frmCommsMonitor

    'Window Locking
    Private intLockedLeftPosition As Integer
    ''' <summary>
    ''' Written only by Load in Advanced mode and read only by the Move handler. In Basic mode both
    ''' stay 0 and are never used.
    ''' </summary>
    Private intLockedTopPosition As Integer

    ''' <summary>
    ''' Load runs this first. The title set here survives only when the display mode is neither
    ''' Advanced nor Basic, because both of those cases overwrite Me.Text.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()

        Me.Text = rs_frmCommsMonitor_frmCommsMonitor_T

        ' Styles 128, 129 and 130 get no power test button on this screen.
        If clsLaserSpec.byLaserStyle = 128 Or clsLaserSpec.byLaserStyle = 129 Or clsLaserSpec.byLaserStyle = 130 Then
            ' Nothing on this form makes the button visible again, so for these styles it stays
            ' hidden while the form is open.
            Me.tslbtnPowerTest.Visible = False
        End If

        Me.tslbtnPowerTest.Text = rs_frmCommsMonitor_tslbtnPowerTest_T
        Me.tslbtnPowerTest.ToolTipText = rs_frmCommsMonitor_tslbtnPowerTest_TTT
        Me.tslbtnInterlockStatus.Text = rs_frmCommsMonitor_tslbtnInterlockStatus_T
        Me.tslbtnInterlockStatus.ToolTipText = rs_frmCommsMonitor_tslbtnInterlockStatus_TTT
        Me.tslbtnSoftwareVersions.Text = rs_frmCommsMonitor_tslbtnSoftwareVersions_T
        Me.tslbtnSoftwareVersions.ToolTipText = rs_frmCommsMonitor_tslbtnSoftwareVersions_TTT
        Me.tslbtnCommunicationsMonitor.Text = rs_frmCommsMonitor_tslbtnCommunicationsMonitor_T
        Me.tslbtnCommunicationsMonitor.ToolTipText = rs_frmCommsMonitor_tslbtnCommunicationsMonitor_TTT
        Me.tslbtnMachineInterface.Text = rs_frmCommsMonitor_tslbtnMachineInterface_T
        Me.tslbtnMachineInterface.ToolTipText = rs_frmCommsMonitor_tslbtnMachineInterface_TTT
        Me.tslbtnAdvancedDiagnostics.Text = rs_frmCommsMonitor_tslbtnAdvancedDiagnostics_T
        Me.tslbtnAdvancedDiagnostics.ToolTipText = rs_frmCommsMonitor_tslbtnAdvancedDiagnostics_TTT

    End Sub

    ''' <summary>
    ''' The order matters. Strings and window style come first. Then one immediate refresh fills the
    ''' list before the form shows, and only then is the timer enabled, whose ticks repeat that
    ''' refresh.
    ''' </summary>
    Private Sub frmCommsMonitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        WriteLanguageStringsAuto()
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                Me.ShowInTaskbar = False
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Me.ControlBox = False
                Me.Text = rs_frmCommsMonitor_frmCommsMonitor_T_Maintenance___Communications_Monitor
                ' The position the form has at Load becomes the one the Move handler keeps
                ' restoring.
                intLockedTopPosition = Me.Top
                intLockedLeftPosition = Me.Left

            Case eProgramDisplayModes.Basic
                Me.ShowInTaskbar = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                Me.ControlBox = True
                Me.MinimizeBox = True
                Me.StartPosition = FormStartPosition.Manual
                ' The Basic title ends with the serial number label and
                ' clsLaserSpec.strSerialNumber, so the window names the connected laser.
                Me.Text = rs_frmCommsMonitor_frmCommsMonitor_T_FiberView___Maintenance___Communications_Monitor & " - " & rs_frmScratch_labLaserSerialNumber_T & " " & clsLaserSpec.strSerialNumber
        End Select

        ' The button for the screen already shown is disabled.
        tslbtnCommunicationsMonitor.Enabled = False

        UpdateCommsDisplay()
        tmrUpdateDisplay.Enabled = True

    End Sub

    Private Sub frmCommsMonitor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Stopping the timer here means no tick rebuilds the list while the form is closing.
        tmrUpdateDisplay.Enabled = False
    End Sub

    ''' <summary>
    ''' In Advanced mode the form is held at the position captured in Load.
    ''' </summary>
    Private Sub frmCommsMonitor_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        ' In Basic mode the form moves freely; only Advanced mode writes the captured position
        ' back.
        If eProgramDisplayMode = eProgramDisplayModes.Advanced Then
            Me.Enabled = False
            Me.Left = intLockedLeftPosition
            Me.Top = intLockedTopPosition
            Me.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each toolbar handler only records the target in eRequiredForm and then raises
    ''' booSwitchFormRequest, so the target is already set when the flag is seen. This form opens no
    ''' other form itself, and it has no handler for its own button, which Load disables.
    ''' </summary>
    Private Sub tslbtnPowerTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnPowerTest.Click
        eRequiredForm = eDisplayForms.PowerTest
        booSwitchFormRequest = True
    End Sub
    Private Sub tslbtnInterlockStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnInterlockStatus.Click
        eRequiredForm = eDisplayForms.InterlockStatus
        booSwitchFormRequest = True
    End Sub
    Private Sub tslbtnSoftwareVersions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnSoftwareVersions.Click
        eRequiredForm = eDisplayForms.SoftwareVersions
        booSwitchFormRequest = True
    End Sub
    Private Sub tslbtnMachineInterface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnMachineInterface.Click
        eRequiredForm = eDisplayForms.MachineInterface
        booSwitchFormRequest = True
    End Sub
    Private Sub tslbtnAdvancedDiagnostics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnAdvancedDiagnostics.Click
        eRequiredForm = eDisplayForms.AdvancedDiagnostics
        booSwitchFormRequest = True
    End Sub

    Private Sub tmrUpdateDisplay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrUpdateDisplay.Tick
        UpdateCommsDisplay()
    End Sub

    ''' <summary>
    ''' Rebuilds the rows from LaserData. The scheduled tasks, one space-separated string, take one
    ''' row each.
    ''' </summary>
    Private Sub UpdateCommsDisplay()
        ' LaserData is fetched again on each refresh, so the rows come from the object the
        ' connection holds at that moment.
        Dim ld = frmStart.LaserServerConnection.LaserData

        ' BeginUpdate and EndUpdate stop the list view repainting while it is cleared and
        ' refilled, so the rebuild on every tick does not flicker.
        lvCommsMonitor.BeginUpdate()
        ' All rows are replaced each time, so a row the user has selected does not survive the
        ' next refresh.
        lvCommsMonitor.Items.Clear()
        ' For example, a port value of 3 shows as COM3.
        AddRow(rs_frmCommsMonitor_labRS232PortNumber_T, "COM" & ld.byLaserCommPort.ToString)
        ' The baud rate comes from the program-wide lonBaudRate, not from LaserData.
        AddRow(rs_frmCommsMonitor_labRS232BaudRate_T, lonBaudRate.ToString)
        ' Format with "0" shows whole numbers, so a count held as 12.6 reads 13.
        AddRow(rs_frmCommsMonitor_labRS232MessagesSent_T, Format(ld.dSerialMessageCount, "0"))
        AddRow(rs_frmCommsMonitor_labRS232MessageRate_T, Format(ld.dSerialMessageRate, "0") & " " & rs_MsgPerSecUnits)
        AddRow(rs_frmCommsMonitor_labRS232MessageTimeouts_T, Format(ld.dSerialMessageTimeouts, "0"))
        AddRow(rs_frmCommsMonitor_labRS232CRCErrors_T, Format(ld.dSerialMessageCRCErrors, "0"))
        AddRow(rs_frmCommsMonitor_labRS232FailedMessages_T, Format(ld.dSerialMessageFailures, "0"))
        Dim strName As String = rs_frmCommsMonitor_labRS232ScheduledTasks_T
        ' Splitting on a single space gives empty pieces where spaces are doubled, and the check
        ' skips them. For example, "A  B" yields A, an empty piece and B, which makes two rows. An
        ' empty task list adds no task rows.
        For Each strTask As String In Split(ld.strSchedulerTaskList, " ")
            If strTask <> "" Then
                AddRow(strName, strTask)
                ' After the first task the name is blanked, so the heading appears once with the
                ' remaining tasks listed beneath it.
                strName = ""
            End If
        Next
        lvCommsMonitor.EndUpdate()
    End Sub

    ''' <summary>
    ''' Items.Add returns the new item, so the value becomes its first subitem, shown in the second
    ''' column.
    ''' </summary>
    Private Sub AddRow(ByVal strName As String, ByVal strValue As String)
        lvCommsMonitor.Items.Add(strName).SubItems.Add(strValue)
    End Sub

End Class
