' Sends the low-power module setup to the laser, and shows the timelock and real-time-clock state
' on this settings form. SetAdvancedModuleSettings packs per-module grid checkboxes into two
' bit-mask bytes. It sends them through frmStart with an on/off flag and clears
' lowPowerModeSetRequired, which the checkbox click sets. setPanTimeoutControls prepares the date
' and day labels, and updateTimelock decodes bytTrialPeriodParameters into the current, warning
' and end times, label colours and timelock_locked, using enableLabel, changeLabelColor and
' ShowHideTimelock. ReadXMLString parses and checks an XML timelock description into form fields,
' then either enables tmrTimelockRequest or reports the collected errors.
Imports System.IO
Imports System.Xml

Partial Public Class frmLaserSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds two module masks from dgLowPowerMode and sends them with the enable flag. Rows 0 to 6
    ''' go to advLwByte and rows 7 to 13 go to advHiByte, each in bits 1 to 7, so bit 0 of both
    ''' bytes stays clear.
    ''' </summary>
    Private Sub SetAdvancedModuleSettings()

        Dim advLwByte As Byte = 0
        Dim advHiByte As Byte = 0
        ' For a nonzero vhpConfiguration both masks stay zero, whatever the grid holds.
        If clsLaserSpec.vhpConfiguration <> 0 Then ' These settings aren’t needed for VHP, but such lasers should all be set up properly before shipping, with no remaining development errors, etc.
            advLwByte = 0
            advHiByte = 0
        Else
            Dim modCount As Integer
            ' The loop header allows 8 passes, but the "< 7" test exits at the eighth. Example:
            ' column 2 ticked on rows 0 and 2 gives (1 << 1) + (1 << 3) = 2 + 8 = 10.
            For modCount = 0 To 7 ' 8 bits of module list at end of this message
                If modCount < dgLowPowerMode.Rows.Count And modCount < 7 Then
                    advLwByte = advLwByte + (Convert.ToInt32(dgLowPowerMode.Rows(modCount).Cells(2).Value) << (modCount + 1))
                Else
                    Exit For
                End If
            Next
            For modCount = 0 To 6
                ' Row index is offset by 7, so row 7 lands in bit 1 of advHiByte. The loop stops
                ' at the first missing row, so a grid of 9 rows fills only bits 1 and 2.
                If modCount + 7 < dgLowPowerMode.Rows.Count Then
                    advHiByte = advHiByte + (Convert.ToInt32(dgLowPowerMode.Rows(modCount + 7).Cells(2).Value) << (modCount + 1)) ' more modules
                Else
                    Exit For
                End If
            Next
            ' Column 1 is only a fallback, used when column 2 has no ticked module at all. If
            ' column 2 has any tick, column 1 is ignored.
            If advLwByte = 0 And advHiByte = 0 Then ' if both are zero
                For modCount = 0 To 6 ' get the modules from the first column 
                    If modCount < dgLowPowerMode.Rows.Count Then
                        advLwByte = advLwByte + (Convert.ToInt32(dgLowPowerMode.Rows(modCount).Cells(1).Value) << (modCount + 1))
                    Else
                        Exit For
                    End If
                Next
                For modCount = 7 To 13
                    If modCount < dgLowPowerMode.Rows.Count Then
                        ' Subtracting 6 maps rows 7 to 13 onto bits 1 to 7, the same layout as the
                        ' column 2 pass above.
                        advHiByte = advHiByte + (Convert.ToInt32(dgLowPowerMode.Rows(modCount).Cells(1).Value) << (modCount - 6)) ' more modules
                    Else
                        Exit For
                    End If
                Next
            End If
            End If

        Dim advEnabled As Byte  'byte bit 0 = laser motor drive enabled, bit 1 = fans enabled 0=power save/disabled 1= full speed when laser is not T/G
        ' Checked sends 255, setting every bit of the enable byte; unchecked sends 0.
        advEnabled = If(chkEnableLowPowerMode.Checked, 255, 0)
        ' Example: checked, advHiByte 0, advLwByte 10 sends "SetAdvancedLaserMode,0,255,0,10".
        frmStart.ExecuteSingleCommunicationsTask("SetAdvancedLaserMode,0," & advEnabled.ToString & "," & advHiByte.ToString & "," & advLwByte.ToString)
        ' Cleared only after the command has been handed to frmStart, so a pending change stays
        ' flagged if the call throws.
        lowPowerModeSetRequired = False

    End Sub

    ''' <summary>
    ''' Runs on a mouse click of the checkbox rather than on CheckedChanged. Its only effect is to
    ''' mark the low-power settings as needing to be sent again.
    ''' </summary>
    Private Sub chkLM_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnableLowPowerMode.MouseClick
        lowPowerModeSetRequired = True
    End Sub

    Private Sub btnDownloadBinFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownloadBinFile.Click

        DownloadBinFile()
        ' Re-applies the enabled or disabled layout after the download, based on the current trial
        ' byte.
        ShowHideTimelock() 'hide the timelock panel and resize it
    End Sub
    Private Sub btnResetAlarmsWarnings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetAlarmsWarnings.Click
        frmStart.ResetAlarm()

    End Sub

    ''' <summary>
    ''' Re-parents each date and day label onto its larger time label with a transparent background,
    ''' so they draw inside it. Placeholder text gives them real widths, which updateTimelock uses
    ''' to centre them.
    ''' </summary>
    Public Sub setPanTimeoutControls()

        lblAlarmsWarnings.Text = ""
        'current time
        lblCurrentTimeDate.Parent = lblCurrentTimeTime
        lblCurrentTimeDate.BackColor = Color.Transparent
        lblCurrentTimeDate.BringToFront()
        lblCurrentTimeDate.ForeColor = Color.White
        lblCurrentTimeDate.Text = My.Resources.FiberViewResource.rs_NotInUse 'has to be defined in order to calculate dimensions
        lblCurrentTimeDay.Parent = lblCurrentTimeTime
        lblCurrentTimeDay.BackColor = Color.Transparent
        lblCurrentTimeDay.BringToFront()
        lblCurrentTimeDay.ForeColor = Color.White
        lblCurrentTimeDay.Text = My.Resources.FiberViewResource.rs_NotInUse

        'warning time
        lblWarningTimeDate.Parent = lblWarningTimeTime
        lblWarningTimeDate.BackColor = Color.Transparent
        lblWarningTimeDate.BringToFront()
        lblWarningTimeDate.ForeColor = Color.White
        lblWarningTimeDate.Text = My.Resources.FiberViewResource.rs_NotInUse 'has to be defined in order to calculate dimensions
        lblWarningTimeDay.Parent = lblWarningTimeTime
        lblWarningTimeDay.BackColor = Color.Transparent
        lblWarningTimeDay.BringToFront()
        lblWarningTimeDay.ForeColor = Color.White
        lblWarningTimeDay.Text = My.Resources.FiberViewResource.rs_NotInUse

        'end time
        lblEndTimeDate.Parent = lblEndTimeTime
        lblEndTimeDate.BackColor = Color.Transparent
        lblEndTimeDate.BringToFront()
        lblEndTimeDate.ForeColor = Color.White
        lblEndTimeDate.Text = My.Resources.FiberViewResource.rs_NotInUse 'has to be defined in order to calculate dimensions
        lblEndTimeDay.Parent = lblEndTimeTime
        lblEndTimeDay.BackColor = Color.Transparent
        lblEndTimeDay.BringToFront()
        lblEndTimeDay.ForeColor = Color.White
        lblEndTimeDay.Text = My.Resources.FiberViewResource.rs_NotInUse

        ' Call this after the labels are set up so the panel height matches the timelock flag.
        ShowHideTimelock() 'hide the timelock panel and resize it

    End Sub

    ''' <summary>
    ''' Bit 0 of bytTrialPeriodParameters(0) chooses between two stored layouts: a 333-high panel
    ''' with the *En positions, or a 55-high panel with the *Di positions. The selected tree node is
    ''' renamed to match, so a node must be selected when this runs.
    ''' </summary>
    Private Sub ShowHideTimelock()
        Dim trialPeriods As Byte
        trialPeriods = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(0)
        ' The And result is a Byte, and any nonzero value counts as True here.
        If (trialPeriods And &H1) Then 'disabled = 0, enabled = 1
            panTimelock.Height = 333
            btnDownloadBinFile.Location = btnDLLocEn
            prgBarTimeout.Location = prgTOLocEn
            prgBarTimeout.Size = prgTOSizEn
            lblTimelock.Text = My.Resources.FiberViewResource.rs_Timelock
            trvLaserSettings.SelectedNode.Text = My.Resources.FiberViewResource.rs_Timelock
        Else
            panTimelock.Height = 55
            btnDownloadBinFile.Location = btnDLLocDi
            prgBarTimeout.Location = prgTOLocDi
            prgBarTimeout.Size = prgTOSizDi
            lblTimelock.Text = My.Resources.FiberViewResource.rs_RTCFunction
            trvLaserSettings.SelectedNode.Text = My.Resources.FiberViewResource.rs_RTCFunction
        End If
    End Sub

    ''' <summary>
    ''' Only the substrings "Warning" and "End" are recognised; any other text changes nothing. An
    ''' expired label flips between OrangeRed and White on each call, so repeated calls make it
    ''' flash.
    ''' </summary>
    Private Sub changeLabelColor(ByRef timeLabel As String, ByRef expired As Boolean)
        If timeLabel.Contains("Warning") Then
            If expired Then
                ' The warning label's steady-versus-flashing choice depends on
                ' expireTimeDifference, the end-time difference, not the warning difference. Once
                ' the end time has passed, the warning stays solid OrangeRed instead of flashing.
                If expireTimeDifference.Ticks < 0 Then
                    lblWarningTimeDate.ForeColor = Color.OrangeRed
                    lblWarningTimeDay.ForeColor = Color.OrangeRed
                Else
                    lblWarningTimeDate.ForeColor = If(lblWarningTimeDate.ForeColor = Color.OrangeRed, Color.White, Color.OrangeRed)
                    lblWarningTimeDay.ForeColor = If(lblWarningTimeDay.ForeColor = Color.OrangeRed, Color.White, Color.OrangeRed)
                End If
            Else ' color back to white
                lblWarningTimeDate.ForeColor = Color.White
                lblWarningTimeDay.ForeColor = Color.White
            End If
        ElseIf timeLabel.Contains("End") Then
            If expired Then
                lblEndTimeDate.ForeColor = If(lblEndTimeDate.ForeColor = Color.OrangeRed, Color.White, Color.OrangeRed)
                lblEndTimeDay.ForeColor = If(lblEndTimeDay.ForeColor = Color.OrangeRed, Color.White, Color.OrangeRed)
            Else ' color back to white
                lblEndTimeDate.ForeColor = Color.White
                lblEndTimeDay.ForeColor = Color.White
            End If
        End If

    End Sub
    ''' <summary>
    ''' Enabling shows the stored currentTime, warningTime or endTime in three parts using the
    ''' thread's culture. Disabling shows dashes. The label is chosen by substring, so "Current" is
    ''' checked before "Warning" and "End".
    ''' </summary>
    Private Sub enableLabel(ByRef timeLabel As String, ByRef enable As Boolean)

        If timeLabel.Contains("Current") Then 'if we change current time then this block should be changed to enabled and turn back to currentTime controls.

            lblCurrentTimeDate.Enabled = enable
            lblCurrentTimeTime.Enabled = enable
            lblCurrentTimeDay.Enabled = enable
            If enable Then
                ' The "dd:MMM:yyyy" format uses colons as separators, and the month abbreviation
                ' follows the current culture.
                lblCurrentTimeDate.Text = currentTime.ToString("dd:MMM:yyyy", System.Threading.Thread.CurrentThread.CurrentCulture)
                lblCurrentTimeTime.Text = currentTime.ToString("HH:mm", System.Threading.Thread.CurrentThread.CurrentCulture)
                lblCurrentTimeDay.Text = currentTime.ToString("dddd", System.Threading.Thread.CurrentThread.CurrentCulture)
            Else
                lblCurrentTimeDate.Text = "------"
                lblCurrentTimeTime.Text = "------"
                lblCurrentTimeDay.Text = "------"
            End If

        ElseIf timeLabel.Contains("Warning") Then

            lblWarningTimeDate.Enabled = enable
            lblWarningTimeTime.Enabled = enable
            lblWarningTimeDay.Enabled = enable
            If enable Then
                lblWarningTimeDate.Text = warningTime.ToString("dd:MMM:yyyy", System.Threading.Thread.CurrentThread.CurrentCulture)
                lblWarningTimeTime.Text = warningTime.ToString("HH:mm", System.Threading.Thread.CurrentThread.CurrentCulture)
                lblWarningTimeDay.Text = warningTime.ToString("dddd", System.Threading.Thread.CurrentThread.CurrentCulture)
            Else
                lblWarningTimeDate.Text = "------"
                lblWarningTimeTime.Text = "------"
                lblWarningTimeDay.Text = "------"
            End If

        ElseIf timeLabel.Contains("End") Then

            lblEndTimeDate.Enabled = enable
            lblEndTimeTime.Enabled = enable
            lblEndTimeDay.Enabled = enable
            If enable Then
                lblEndTimeDate.Text = endTime.ToString("dd:MMM:yyyy", System.Threading.Thread.CurrentThread.CurrentCulture)
                lblEndTimeTime.Text = endTime.ToString("HH:mm", System.Threading.Thread.CurrentThread.CurrentCulture)
                lblEndTimeDay.Text = endTime.ToString("dddd", System.Threading.Thread.CurrentThread.CurrentCulture)
            Else
                lblEndTimeDate.Text = "------"
                lblEndTimeTime.Text = "------"
                lblEndTimeDay.Text = "------"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Refreshes the alarm and warning text, then decodes bytTrialPeriodParameters. Byte 0 holds
    ''' flags: bit 0 timelock on, bit 1 current time valid, bit 2 warning set, bit 3 end set, and
    ''' bit 4 selects the green or red battery LED. Bytes 1 to 5 hold the current minute, hour, day,
    ''' month and year; bytes 6 to 8 and 9 to 11 hold the warning and end day, month and year.
    ''' </summary>
    Public Sub updateTimelock()

        Dim cntr As Integer
        ' Any exception, such as an impossible date built from the bytes, ends the update silently
        ' and leaves the controls partly updated.
        Try

            lblAlarmsWarnings.Text = ""
            lblAlarmsWarningsTitle.Text = ""

            'Check alarms
            If shoAlarmNum.Contains(My.Resources.FiberViewResource.rs_Alarm_1118) Or shoAlarmNum.Contains(My.Resources.FiberViewResource.rs_Alarm_1119) Then
                lblAlarmsWarnings.Text = My.Resources.FiberViewResource.rs_Alarm & " : "
                lblAlarmsWarningsTitle.Text = BuildAlarmStatusString()
            End If


            'Check warnings
            Dim warningText As String
            ' Warnings are read 1-based up to shoNumberOfWarnings; with a count of 0 the loop does
            ' not run.
            For cntr = 1 To shoNumberOfWarnings
                warningText = GetWarningTextFromCode(shoWarningNumbers(cntr))
                If (warningText IsNot Nothing AndAlso warningText.Contains(My.Resources.FiberViewResource.rs_Warning_1118)) Then
                    ' The first entry has no leading newline, and later entries add one to both
                    ' labels so each "Warning :" lines up with its text.
                    If lblAlarmsWarnings.Text = "" Then
                        lblAlarmsWarnings.Text &= My.Resources.FiberViewResource.rs_Warning & " : "
                        lblAlarmsWarningsTitle.Text &= warningText & " " & My.Resources.FiberViewResource.rs_Enabled
                    Else
                        lblAlarmsWarnings.Text &= Environment.NewLine & My.Resources.FiberViewResource.rs_Warning & " : "
                        lblAlarmsWarningsTitle.Text &= Environment.NewLine & warningText & " " & My.Resources.FiberViewResource.rs_Enabled
                    End If

                End If
            Next cntr

            ' The status panel and reset button are shown only when some alarm or warning text was
            ' added.
            If lblAlarmsWarnings.Text = "" Then
                panTimeoutStatus.Visible = False
                btnResetAlarmsWarnings.Visible = False
            Else
                panTimeoutStatus.Visible = True
                btnResetAlarmsWarnings.Visible = True
            End If

            ' Flags a new read of the trial state. This call still uses whatever
            ' bytTrialPeriodParameters holds at this point.
            frmStart.LaserServerConnection.LaserData.ReadTrialPeriodState.varDemand = True

            Dim trialPeriods As Byte
            trialPeriods = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(0)
            Dim currentMinute, currentHour, currentDay, currentMonth, currentYear As Integer
            Dim warningMinute, warningHour, warningDay, warningMonth, warningYear As Integer
            Dim endMinute, endHour, endDay, endMonth, endYear As Integer

            If (trialPeriods And &H1) Then 'disabled = 0, enabled = 1
                panTimelock.Height = 333
                btnDownloadBinFile.Location = btnDLLocEn
                lblTimelock.Text = My.Resources.FiberViewResource.rs_Timelock
                trvLaserSettings.SelectedNode.Text = My.Resources.FiberViewResource.rs_Timelock


                If (trialPeriods And &H2) Then 'If its not in use then perform nothing, otherwise display current time

                    currentMinute = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(1)
                    currentHour = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(2)
                    currentDay = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(3)
                    currentMonth = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(4)
                    ' The year is stored as an offset, so a byte value of n becomes year 2000 + n.
                    currentYear = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(5) + 2000

                    ' A day of 0 means no valid clock value. currentTime then keeps its previous
                    ' value, and the current labels are left unchanged.
                    If currentDay > 0 Then
                        currentTime = New DateTime(currentYear, currentMonth, currentDay, currentHour, currentMinute, 0)
                        enableLabel("Current", True)
                    End If

                Else
                    enableLabel("Current", False)
                End If

                If (trialPeriods And &H4) Then 'If its not in use then perform nothing, otherwise display time

                    warningDay = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(6)
                    warningMonth = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(7)
                    warningYear = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(8) + 2000

                    ' Adding a day and then subtracting one tick moves the time to the last tick
                    ' of the given day. The warning counts as passed only once that whole day is
                    ' over.
                    warningTime = New DateTime(warningYear, warningMonth, warningDay, 0, 0, 0)
                    warningTime = warningTime.AddDays(1)
                    warningTime = warningTime.AddTicks(-1)
                    If warningDay > 0 Then
                        ' The difference is measured against currentTime as last decoded, not
                        ' against the PC clock.
                        warningTimeDifference = warningTime - currentTime
                        enableLabel("Warning", True)
                        ' Example: currentTime at 15:00 on the warning day gives a positive
                        ' difference, so the label turns White. Any time on the following day is
                        ' negative and turns it OrangeRed.
                        If warningTimeDifference.Ticks < 0 Then
                            changeLabelColor("Warning", True)
                        Else
                            changeLabelColor("Warning", False)
                        End If

                    End If

                Else
                    enableLabel("Warning", False)
                End If

                If (trialPeriods And &H8) Then 'If its not in use then perform nothing, otherwise display time

                    endDay = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(9)
                    endMonth = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(10)
                    endYear = frmStart.LaserServerConnection.LaserData.bytTrialPeriodParameters(11) + 2000

                    ' Same last-tick-of-day rule as the warning time. expireTimeDifference is kept
                    ' for changeLabelColor to read on later calls.
                    endTime = New DateTime(endYear, endMonth, endDay, 0, 0, 0)
                    endTime = endTime.AddDays(1)
                    endTime = endTime.AddTicks(-1)

                    expireTimeDifference = endTime - currentTime

                    enableLabel("End", True)
                    ' A negative difference means the end day is fully over, which sets
                    ' timelock_locked.
                    If expireTimeDifference.Ticks < 0 Then 'laser locked
                        timelock_locked = True
                        changeLabelColor("End", True)
                    Else 'laser is unlocked
                        timelock_locked = False
                        changeLabelColor("End", False)
                    End If

                Else
                    ' Without an end date the laser is treated as unlocked, unless the battery
                    ' check below overrides it.
                    timelock_locked = False
                    enableLabel("End", False)
                End If

            Else 'timelock disabled
                timelock_locked = False
                enableLabel("Current", False)
                enableLabel("Warning", False)
                enableLabel("End", False)
                ' Collapses the panel when bytTrialPeriodParameters(0) has bit 0 clear.
                ShowHideTimelock() 'to make sure we hide the timelock panel when it becomes disabled
            End If

            ' When bit 4 is clear, timelock_locked is forced to follow bit 0, overriding the
            ' end-date result. Example: flags &H09 (on, end set, bit 4 clear) give locked even if
            ' the end date is still ahead.
            If (trialPeriods And &H10) Then
                picBatteryLed.Image = My.Resources.Resources.led_green
            Else
                picBatteryLed.Image = My.Resources.Resources.led_red
                If (trialPeriods And &H1) Then
                    timelock_locked = True
                Else
                    timelock_locked = False
                End If
            End If

            ' Centres the date label horizontally, 5 pixels from the top of its time label; the
            ' day label sits one font height plus 5 above the bottom. Example: a time label 200
            ' wide with a date 120 wide gives x = (200 - 120) \ 2 = 40.
            lblCurrentTimeDate.Location = New Point((lblCurrentTimeTime.Width - lblCurrentTimeDate.Width) \ 2, 5)
            lblCurrentTimeDay.Location = New Point((lblCurrentTimeTime.Width - lblCurrentTimeDay.Width) \ 2, lblCurrentTimeTime.Height - (lblCurrentTimeDay.Font.GetHeight + 5))

            lblWarningTimeDate.Location = New Point((lblWarningTimeTime.Width - lblWarningTimeDate.Width) \ 2, 5)
            lblWarningTimeDay.Location = New Point((lblWarningTimeTime.Width - lblWarningTimeDay.Width) \ 2, lblWarningTimeTime.Height - (lblWarningTimeDay.Font.GetHeight + 5))

            lblEndTimeDate.Location = New Point((lblEndTimeTime.Width - lblEndTimeDate.Width) \ 2, 5)
            lblEndTimeDay.Location = New Point((lblEndTimeTime.Width - lblEndTimeDay.Width) \ 2, lblEndTimeTime.Height - (lblEndTimeDay.Font.GetHeight + 5))

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Parses an XML string, storing reminder and expiry date parts, serial number, vendor codes,
    ''' file type and padding data in form fields. Each failed check appends an error text to
    ''' responseString, which decides the outcome at the end.
    ''' </summary>
    Public Sub ReadXMLString(ByVal XMLInputString As String)
        Dim elementNodeName As String

        Using xmlStream As New MemoryStream
            Using sw As New StreamWriter(xmlStream)
                ' Cleared before parsing so only this input's errors are collected.
                responseString = ""
                sw.Write(XMLInputString)
                sw.Flush()

                ' Rewinds after writing; otherwise the reader would start at the end of the stream
                ' and see no nodes.
                xmlStream.Position = 0

                Dim readerSettings As New XmlReaderSettings

                readerSettings.ConformanceLevel = ConformanceLevel.Document
                Dim reader As XmlReader = XmlReader.Create((xmlStream), readerSettings)

                ' Each Read moves to the next node. Elements are matched by name only, so unknown
                ' elements are skipped without error.
                Do While reader.Read()

                    elementNodeName = reader.Name
                    Select Case elementNodeName
                        Case "ReminderYear"
                            wY = reader.ReadElementString
                            ' Years are checked as two-digit values from 0 to 99.
                            If wY < 0 Or wY > 99 Then
                                responseString &= " " & My.Resources.FiberViewResource.rs_modSubroutines_Date & " " & My.Resources.FiberViewResource.rs_Error
                            End If
                        Case "ReminderMonth"
                            wM = reader.ReadElementString
                            ' Month and day are checked only against the ranges 1 to 12 and 1 to
                            ' 31. A day such as 31 in a 30-day month passes here.
                            If wM < 1 Or wM > 12 Then
                                responseString &= " " & My.Resources.FiberViewResource.rs_modSubroutines_Date & " " & My.Resources.FiberViewResource.rs_Error
                            End If
                        Case "ReminderDate"
                            wD = reader.ReadElementString
                            If wD < 1 Or wD > 31 Then
                                responseString &= " " & My.Resources.FiberViewResource.rs_modSubroutines_Date & " " & My.Resources.FiberViewResource.rs_Error
                            End If
                        Case "ExpireYear"
                            eY = reader.ReadElementString
                            If eY < 0 Or eY > 99 Then
                                responseString &= " " & My.Resources.FiberViewResource.rs_modSubroutines_Date & " " & My.Resources.FiberViewResource.rs_Error
                            End If
                        Case "ExpireMonth"
                            eM = reader.ReadElementString
                            If eM < 1 Or eM > 12 Then
                                responseString &= " " & My.Resources.FiberViewResource.rs_modSubroutines_Date & " " & My.Resources.FiberViewResource.rs_Error
                            End If
                        Case "ExpireDate"
                            eD = reader.ReadElementString
                            If eD < 1 Or eD > 31 Then
                                responseString &= " " & My.Resources.FiberViewResource.rs_modSubroutines_Date & " " & My.Resources.FiberViewResource.rs_Error
                            End If
                        Case "LaserSerialNumber"
                            serialNumber = reader.ReadElementString
                            ' The file must name the same serial number as the connected laser in
                            ' clsLaserSpec, or an error text is added.
                            If clsLaserSpec.strSerialNumber <> serialNumber Then responseString = responseString & " " & My.Resources.FiberViewResource.rs_SerialNumber & " " & My.Resources.FiberViewResource.rs_Error
                        Case "ExistingVendorCode"
                            existingVendorCode = reader.ReadElementString
                            ' Both vendor codes must be exactly 10 characters long; the content
                            ' itself is not checked here.
                            If existingVendorCode.Length <> 10 Then responseString &= " Existing vendor code " & My.Resources.FiberViewResource.rs_Error
                        Case "NewVendorCode"
                            newVendorCode = reader.ReadElementString
                            If newVendorCode.Length <> 10 Then responseString &= " New vendor code " & My.Resources.FiberViewResource.rs_Error
                        Case "ExtendFileType"
                            ' The presence of the element alone sets fileType, and its content is
                            ' not read. If several file-type elements appear, the last one wins.
                            fileType = "ExtendFileType"
                        Case "EnableFileType"
                            fileType = "EnableFileType"
                        Case "EndFileType"
                            fileType = "EndFileType"
                        Case "ResetCodeFileType"
                            fileType = "ResetCodeFileType"
                        Case "ExtendPaddingData"
                            extendPaddingData = reader.ReadElementString
                        Case "SetTimePaddingData"
                            setTimePaddingData = reader.ReadElementString
                        Case "EndPaddingData"
                            endPaddingData = reader.ReadElementString
                    End Select
                Loop

            End Using 'using sw
        End Using 'using xmlstream

        ' An empty responseString means every check passed, so the timer is started instead of
        ' showing the error dialog.
        If responseString = "" Then
            tmrTimelockRequest.Enabled = True ' time will be displayed from the module
        Else
            Dim responseInfo As New frmMsgBox
            responseInfo.ShowDialog(My.Resources.FiberViewResource.rs_Error, My.Resources.FiberViewResource.rs_DownloadProcessFinished & ": ", responseString, "", MessageBoxButtons.OK)
            ' On error, DownloadingBinFileFormActions is called with False, and the timer is not
            ' started.
            DownloadingBinFileFormActions(False)
        End If
    End Sub


End Class
