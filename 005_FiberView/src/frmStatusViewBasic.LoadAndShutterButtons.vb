' Drives the basic status form: on load it fills labels from localized resources, shows or hides
' rows and controls according to the laser specification and the shutter data, attaches a
' clear/freeze context menu to the alarm history, and starts the update timers. The shutter
' buttons record the chosen shutter number in shutterControl. An event-trap timer rewrites the
' primary-user label from bits of PrimaryCOMSStatus and uses the bt field so that each laser state
' change is trapped once. Freezing the history sets a flag that the freeze timer's first tick
' clears.
Imports FiberView.My.Resources.FiberViewResource
Imports FiberViewClassLib

Partial Public Class frmStatusViewBasic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Last laser state seen by the event-trap timer. An event is trapped only when the current
    ''' state differs from this value, so a state that persists across ticks is recorded once.
    ''' </summary>
    Private bt As eLaserState

    ''' <summary>
    ''' Reports the size of the main layout panel, not the size of the form.
    ''' </summary>
    Public Overloads Function GetBasicViewSize() As Size
        Return TableLayoutPanel1.Size
    End Function


    ''' <summary>
    ''' Fills every caption from the resource strings and sets starting status values (OFF, LOCAL,
    ''' OK, Open, No) that apply before any laser data is shown.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()

        'System or Set head titles
        labLaserType.Text = ""
        labSystem.Text = rs_System
        labControl.Text = "MCIF " & rs_Control
        ' For laser style 130 the PSU label shows the safety relay state instead of PSU control.
        If clsLaserSpec.byLaserStyle = 130 Then
            labPsu.Text = rs_SafetyRelayState
        Else
            labPsu.Text = "PSU " & rs_Control
        End If

        labSystemStatus.Text = rs_OFF
        labControlStatus.Text = rs_LOCAL
        labAlarms.Text = rs_Alarms
        labWarnings.Text = rs_Warnings
        labInterlocks.Text = rs_Interlocks
        labAlarmStatus.Text = rs_OK
        labWarningStatus.Text = rs_OK
        labInterlockStatus.Text = rs_OK

        labEPCStatus.Text = rs_OFF
        labEPC.Text = rs_EPC
        labPointingStatus.Text = rs_OFF
        labPointing.Text = rs_Alignment

        labDataDisplayUnits.Text = rs_PowerInWattsSymbol

        labShutters.Text = rs_Shutters
        btnShutter1Select.Text = rs_Shutter & " 1"
        btnShutter2Select.Text = rs_Shutter & " 2"
        btnShutter3Select.Text = rs_Shutter & " 3"
        btnShutter4Select.Text = rs_Shutter & " 4"
        pictBxShutterToRemote.Text = "PSU" & Environment.NewLine & rs_LOCAL & Environment.NewLine & rs_labControl

        rtbAlarmHistory.Text = rs_frmStatusViewBasic_rtbAlarmHistory_T

        ' Diode Life
        labLaserOnTime.Text = rs_frmStatusViewBasic_labLaserOnTime_T
        labLaserOnTimeUnits.Text = rs_frmStatusViewBasic_labLaserOnTimeUnits_T
        labProduct.Text = rs_frmStatusViewBasic_labProduct_T
        labDiodeLife.Text = rs_frmStatusViewBasic_labDiodeLife_T
        labParameterSet.Text = rs_frmStatusViewBasic_labParameterSet_T
        labEnergyUnits.Text = rs_EnergyInJoulesSymbol
        labEnergy.Text = rs_frmStatusViewBasic_labEnergy_T
        labPowerUnits.Text = rs_PowerInWattsSymbol
        labPower.Text = rs_frmStatusViewBasic_labPower_T
        labTemperature.Text = rs_frmStatusViewBasic_labTemperature_T

        lblCabinetDoorsOpen.Text = rs_CabinetDoors
        lblCabinetDoorsOpenStatus.Text = rs_Open
        lblPSUsDischarged.Text = "PSUs " & rs_Discharged
        lblPSUsDischargedStatus.Text = rs_clsPrintReportString_No
        lblPSUsReady.Text = "PSUs " & rs_Status_Ready
        lblPSUsReadyStatus.Text = rs_clsPrintReportString_No

    End Sub

    ''' <summary>
    ''' The order matters: captions are written first, then shutter setup and other steps may
    ''' overwrite some of them.
    ''' </summary>
    Private Sub frmStatusView_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        WriteLanguageStringsAuto()

        ' Runs after WriteLanguageStringsAuto because, when shutters are fitted, it replaces the
        ' labPsu text set there.
        UpdateShutterDisplays()

        ' WriteLanguageStringsAuto blanks this label, so the laser name must be set afterwards.
        labLaserType.Text = strLaserName

        ' The alarm history context menu has Clear and Freeze entries with a separator between
        ' them.
        cMenu.MenuItems.Add(rs_frmStatusViewBasic_Clear_Display, AddressOf ClearDisplay)
        cMenu.MenuItems.Add("-")
        cMenu.MenuItems.Add(rs_frmStatusViewBasic_Freeze_Update, AddressOf FreezeUpdate)
        rtbAlarmHistory.ContextMenu = cMenu

        picPointingStatus.Visible = clsLaserSpec.booPointingDiodeFitted
        labPointing.Visible = clsLaserSpec.booPointingDiodeFitted
        labPointingStatus.Visible = clsLaserSpec.booPointingDiodeFitted

        ' Hide laser on time until value works
        If clsLaserSpec.booRunTimersSupported = False Then
            labLaserOnTime.Visible = False
            labLaserOnTimeVal.Visible = False
            labLaserOnTimeUnits.Visible = False
        End If

        labDiodeLife.Visible = booDisplayDiodeLifeMeter
        pbDiodeLife.Visible = booDisplayDiodeLifeMeter

        ' Only style 129 with the vhp configuration auto-sizes rows 4 and 5, and row 6 then keeps
        ' its designer style. In every other case rows 4 to 6 collapse to zero height and their
        ' pictures and labels are hidden.
        If clsLaserSpec.byLaserStyle = 129 And clsLaserSpec.vhpConfiguration Then
            TableLayoutPanel2.RowStyles.Item(4).SizeType = SizeType.AutoSize
            TableLayoutPanel2.RowStyles.Item(5).SizeType = SizeType.AutoSize
        Else
            TableLayoutPanel2.RowStyles.Item(4).SizeType = SizeType.Absolute
            TableLayoutPanel2.RowStyles.Item(4).Height = 0.0
            TableLayoutPanel2.RowStyles.Item(5).SizeType = SizeType.Absolute
            TableLayoutPanel2.RowStyles.Item(5).Height = 0.0
            TableLayoutPanel2.RowStyles.Item(6).SizeType = SizeType.Absolute
            TableLayoutPanel2.RowStyles.Item(6).Height = 0.0
            picCabinetDoorsOpen.Visible = False
            lblCabinetDoorsOpen.Visible = False
            lblCabinetDoorsOpenStatus.Visible = False
            picPSUsDischarged.Visible = False
            lblPSUsDischarged.Visible = False
            lblPSUsDischargedStatus.Visible = False
            picPSUsReady.Visible = False
            lblPSUsReady.Visible = False
            lblPSUsReadyStatus.Visible = False
            ' On an isFd88 laser the PSU status controls are hidden as well.
            If frmStart.LaserServerConnection.LaserData.isFd88 Then
                picPsuStatus.Visible = False
                labPsu.Visible = False
                labPsuStatus.Visible = False
            End If
        End If

        UpdatePowerDisplay()

        ' With no shutter fitted and laser style 1, 3 or 129, a laser that is in standby at load
        ' with zero shutters open sets risingTrigger.
        If shutterControl.booShutterFitted = False And (clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3 Or clsLaserSpec.byLaserStyle = 129) Then
            If CBool(frmStart.LaserServerConnection.LaserData.booLaserInStandby.varActual) = True Then
                If frmStart.LaserServerConnection.LaserData.byteShuttersOpen = 0 Then
                    risingTrigger = True
                End If
            End If
        End If

        ' The display timer starts only after every control has been set up.
        tmrUpdateDisplay.Enabled = True

        ' Run timers are read once at load, and after that the thirty-second timer is left
        ' running.
        If clsLaserSpec.booRunTimersSupported = True Then
            ' Read the run timers
            frmStart.ReadRunTimerStatus()
            tmrThirtySeconds.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Copies the shutters-fitted flag from the laser data into shutterControl, then shows or hides
    ''' the four buttons, the remote picture and the label as one group. The open flag comes from
    ''' the open count: byteShuttersOpen = 2 gives True, 0 gives False.
    ''' </summary>
    Private Sub UpdateShutterDisplays()

        shutterControl.booShutterFitted = frmStart.LaserServerConnection.LaserData.boolShuttersFitted

        If shutterControl.booShutterFitted = False Then

            btnShutter1Select.Visible = False
            btnShutter2Select.Visible = False
            btnShutter3Select.Visible = False
            btnShutter4Select.Visible = False
            pictBxShutterToRemote.Visible = False
            labShutters.Visible = False

        Else

            btnShutter1Select.Visible = True
            btnShutter2Select.Visible = True
            btnShutter3Select.Visible = True
            btnShutter4Select.Visible = True
            pictBxShutterToRemote.Visible = True
            labShutters.Visible = True

            If frmStart.LaserServerConnection.LaserData.byteShuttersOpen > 0 Then
                shutterControl.boolShutterOpen = True
            Else
                shutterControl.boolShutterOpen = False
            End If

            ' Overrides the PSU caption from WriteLanguageStringsAuto, including the style 130
            ' text.
            labPsu.Text = rs_Shutter & " " & rs_Control

        End If

    End Sub

    ''' <summary>
    ''' ChangeButtonStyleDefault runs before the clicked button is set to Standard, so the style set
    ''' here is the last one written. The button's number (1 to 4) becomes the selected shutter.
    ''' </summary>
    Private Sub btnShutter1Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShutter1Select.Click
        ChangeButtonStyleDefault()
        btnShutter1Select.FlatStyle = FlatStyle.Standard
        shutterControl.intShuttersSelected = 1
    End Sub

    Private Sub btnShutter2Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShutter2Select.Click
        ChangeButtonStyleDefault()
        btnShutter2Select.FlatStyle = FlatStyle.Standard
        shutterControl.intShuttersSelected = 2
    End Sub

    Private Sub btnShutter3Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShutter3Select.Click
        ChangeButtonStyleDefault()
        btnShutter3Select.FlatStyle = FlatStyle.Standard
        shutterControl.intShuttersSelected = 3
    End Sub

    Private Sub btnShutter4Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShutter4Select.Click
        ChangeButtonStyleDefault()
        btnShutter4Select.FlatStyle = FlatStyle.Standard
        shutterControl.intShuttersSelected = 4
    End Sub

    ''' <summary>
    ''' Empties the history completely, including the starting resource text.
    ''' </summary>
    Private Sub ClearDisplay(ByVal sender As System.Object, ByVal e As System.EventArgs)
        rtbAlarmHistory.Text = ""
    End Sub

    ''' <summary>
    ''' The history stays frozen until the freeze timer's first tick clears the flag, so a freeze
    ''' lasts one timer interval.
    ''' </summary>
    Private Sub FreezeUpdate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        booHistoryFrozen = True
        tmrFreezeHistoryUpdate.Enabled = True
    End Sub

    ''' <summary>
    ''' Updates the primary-user label, then traps laser state transitions.
    ''' </summary>
    Private Sub tmrEventTrap_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrEventTrap.Tick

        '******************************************************
        ' Revised PrimaryCOMSStatus updates
        '******************************************************

        If clsLaserSpec.booTCPIPSupported Then

            ' Bit 32 selects the TCP/IP wording with the last primary IP address, and bit 2
            ' chooses primary or secondary phrasing. For example, status 34 (32+2) gives the
            ' primary-user TCP/IP text.
            If (PrimaryCOMSStatus And 32) Then
                If (PrimaryCOMSStatus And 2) Then
                    primaryUserLbl.Text = rs_Primary_User & " = " & rs_frmCommunicationsSettings_TCP_IP & ": " & LastPrimaryIPAddress
                Else
                    primaryUserLbl.Text = rs_Secondary_User & " (" & rs_Primary_User & " = " & rs_frmCommunicationsSettings_TCP_IP & ": " & LastPrimaryIPAddress & ")"
                End If
            End If
            ' Checked after the TCP/IP test, so when bit 32 and bit 4 or 8 are both set, the COM
            ' text wins. Status 40 (32+8) without bit 2 ends with the secondary COM text, which
            ' carries no port number. If none of bits 32, 4 or 8 is set, the label is left
            ' unchanged.
            If (PrimaryCOMSStatus And 4) Or (PrimaryCOMSStatus And 8) Then
                If (PrimaryCOMSStatus And 2) Then
                    primaryUserLbl.Text = rs_Primary_User & " = " & rs_COMPort & " " & bytLaserCommPort.ToString
                Else
                    primaryUserLbl.Text = rs_Secondary_User & " (" & rs_Primary_User & " = " & rs_COMPort & ")"
                End If
            End If

        End If

        '******************************************************

        If booLaserON Then   'laser on
            ' The flags are tested in priority order ON, OFF, STARTING, standby, and only the
            ' first true one counts. ON (3) and OFF (4) also trap system events, while STARTING
            ' (5) and standby (6) trap only the ordinary events. If no flag is set, bt keeps its
            ' value.
            If bt <> eLaserState.cLaserON Then
                bt = eLaserState.cLaserON
                shoEventNum = 3
                TrapEvents()
                shoSystemEventNum = 3
                TrapSystemEvents()
            End If
        ElseIf booLaserOFF Then  'laser off
            If bt <> eLaserState.cLaserOFF Then
                bt = eLaserState.cLaserOFF
                shoEventNum = 4
                TrapEvents()
                shoSystemEventNum = 4
                TrapSystemEvents()
            End If
        ElseIf booLaserSTARTING Then
            If bt <> eLaserState.cLaserSTARTING Then
                bt = eLaserState.cLaserSTARTING
                shoEventNum = 5
                TrapEvents()
            End If
        ElseIf booLaserInStandby Then
            If bt <> eLaserState.cLaserSTANDBY Then
                bt = eLaserState.cLaserSTANDBY
                shoEventNum = 6
                TrapEvents()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Ends the freeze and stops the timer so that it fires only once per freeze.
    ''' </summary>
    Private Sub tmrFreezeHistoryUpdate_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrFreezeHistoryUpdate.Tick
        booHistoryFrozen = False
        tmrFreezeHistoryUpdate.Enabled = False
    End Sub

End Class
