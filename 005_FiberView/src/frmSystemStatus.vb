' Shows a live status table for the connected laser, with one grid row per monitored quantity
' holding a coloured LED image, a label and a formatted value. Load styles the window for the
' current display mode and calls configureDataGrid, which uses the laser spec and app settings to
' decide which rows exist; the timers are started only after that. Each tick of tmrUpdateDisplay
' rewrites the primary/secondary user labels and then calls updateDataGrid, which walks the same
' rows in the same order, using the limit helpers to colour LEDs and advance a shared row index.
' The two grid methods must stay in step: a row added under a condition in one must be filled
' under the identical condition in the other, or later values land in the wrong rows. Rows whose
' value text contains a percent sign are custom painted as bar gauges.
Option Explicit On

Imports System.Reflection
Imports LaserServer
Imports System.Management
Imports FiberViewClassLib
Imports FiberView.My.Resources.FiberViewResource
Imports eVHPConfiguration = FLCONST2.LaserConstants.VHPConfiguration

Public Class frmSystemStatus

    ''' <summary>
    ''' Grid column indexes: column 0 holds the LED image, column 1 the label text and column 2 the
    ''' value text rewritten on each refresh.
    ''' </summary>
    Private ledCol As Integer = 0
    Private valCol As Integer = 2
    Private symCol As Integer = 3

    ''' <summary>
    ''' Window position captured in Load for Advanced mode; the Move handler puts the form back at
    ''' it.
    ''' </summary>
    Private intLockedLeftPosition As Integer
    Private intLockedTopPosition As Integer

    ''' <summary>
    ''' In Advanced mode any move puts the form straight back at the position stored during Load; in
    ''' other modes the handler does nothing.
    ''' </summary>
    Private Sub frmSystemStatus_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move

        If eProgramDisplayMode = eProgramDisplayModes.Advanced Then
            Me.Enabled = False
            Me.Left = intLockedLeftPosition
            Me.Top = intLockedTopPosition
            Me.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the caption and the laser type label; Load replaces the caption straight afterwards in
    ''' both the Advanced and Basic branches.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()

        Me.Text = rs_frmSystemStatus_frmSystemStatus_T
        labLaserType.Text = modLaserDefs.strLaserName
    End Sub

    Private Sub frmSystemStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        WriteLanguageStringsAuto()

        ' Modifications to support Advanced Display Mode [BEGIN]
        ' Create a frmSystemStatus that resembles the traditional frmStatus display 
        Select Case eProgramDisplayMode
            ' Advanced mode gives a borderless window with no caption buttons, icon or taskbar
            ' entry, and records the Top and Left it has at this point as the position the Move
            ' handler restores.
            Case eProgramDisplayModes.Advanced
                Me.ShowInTaskbar = False
                Me.ShowIcon = False
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
                Me.ControlBox = False
                Me.MaximizeBox = False
                Me.MinimizeBox = False
                Me.StartPosition = FormStartPosition.CenterScreen
                Me.Text = rs_frmSystemStatus_frmSystemStatus_T_System_Status
                Me.intLockedTopPosition = Me.Top
                Me.intLockedLeftPosition = Me.Left
            ' Basic mode is an ordinary fixed-border, non-maximizable window of 400 by 500 pixels
            ' whose caption also carries the laser serial number.
            Case eProgramDisplayModes.Basic
                Me.ShowInTaskbar = True
                Me.ShowIcon = True
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
                Me.ControlBox = True
                Me.MaximizeBox = False
                Me.MinimizeBox = True
                Me.StartPosition = FormStartPosition.Manual

                Me.Size = New Size(400, 500)
                Me.Text = rs_frmSystemStatus_frmSystemStatus_T & " - " & rs_Serial_Number & " " & modLaserDefs.clsLaserSpec.strSerialNumber
        End Select
        ' Modifications to support Advanced Display Mode [END]

        configureDataGrid()

        ' The primary/secondary user label is shown only on lasers that support TCP/IP;
        ' tmrUpdateDisplay fills it on each tick.
        primaryUserLbl.Visible = modLaserDefs.clsLaserSpec.booTCPIPSupported

        'Enable the 30 second timer
        If modLaserDefs.clsLaserSpec.booRunTimersSupported = True Then
            ' The thirty-second timer runs only when run timers are supported. Both timers are
            ' started after configureDataGrid so that each tick finds the grid rows it writes into
            ' by index already in place.
            Me.tmrThirtySeconds.Enabled = True
        End If

        'Enable the Timer
        Me.tmrUpdateDisplay.Enabled = True

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch: Clear, then Add rows in a fixed order chosen from the laser
    ''' spec, each starting with a green LED. The third value of each Add is placeholder text in the
    ''' value column that updateDataGrid overwrites on its first pass. The row order set here is the
    ''' order updateDataGrid relies on.
    ''' </summary>
    Private Sub configureDataGrid()

        Me.dgSysStatus.Rows.Clear()

        ' The power, energy and comms rows are added for every laser, so updateDataGrid can
        ' address them as rows 0, 1 and 2 without checks.
        Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labOutputPower_T, "power")
        Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labEnergyMonitor_T, "energy")
        Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labLaserComms_T, "comms")

        ' Run-timer rows come next, only when the spec supports run timers; updateDataGrid tests
        ' the same flag to decide whether to fill them.
        If modLaserDefs.clsLaserSpec.booRunTimersSupported = True Then
            Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_labSystemOnTime, "system on")
            Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_labLaserOnTime, "laser on")
            Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_labDiodeOnTime, "diode on")
        End If

        ' Temperature and protection rows depend on laser style: styles 129 and 130 have their own
        ' layouts and every other style falls to the Else branch.
        If modLaserDefs.clsLaserSpec.byLaserStyle = 129 Then

            ' For style 129, build configurations 0 and 1 get case, spare and CMS rows, plus three
            ' protection rows when the VHP configuration is enabled; a configuration outside 0 to
            ' 3 adds no rows in this section.
            If modLaserDefs.clsLaserSpec.intBuildConfiguration = 1 Or modLaserDefs.clsLaserSpec.intBuildConfiguration = 0 Then

                Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labCaseTemperature_T, "case")
                Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labSpareTemperatureRedPower_T, "spare")
                Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labCMSTemperatureRedPower_T, "CMS")

                'Check hardware 1_2 is True
                If modLaserDefs.clsLaserSpec.vhpConfiguration = eVHPConfiguration.Enabled Then
                    Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labBurnBackProtection_T, "burn back")
                    Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labBackReflectionProtection_T, "core back ref")
                    Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labCmsBackReflectionProtection_T, "cms back ref")
                End If

            ElseIf modLaserDefs.clsLaserSpec.intBuildConfiguration = 2 Or modLaserDefs.clsLaserSpec.intBuildConfiguration = 3 Then

                ' Because the K2 and Standard modes has the same slots, we will never have both PMC and 
                ' Diode Driver cards combined in the same K2 system. This is also the reason that if
                ' Pointer Mode is not found, then it can only default to K2 Mode.

                ' The K2 mode has been phased out since FiberView 4.00.00, therefore booLaserK2ModeDetected will only be
                ' evaluated True if there is ACTUALLY Dew Point Thermistor Power Source. Therefore FORCED TO MAKE EVAL'ed TO False
                If modLaserDefs.clsLaserSpec.intBuildConfiguration = 3 Then


                Else

                    'Configure depending on Diode Driver FW build number
                    If modLaserDefs.clsLaserSpec.booWaterCooled Then

                        ' Only build configuration 2 reaches here; water-cooled units get dew
                        ' point and inlet rows ahead of the pumps row, while configuration 3 adds
                        ' no temperature rows at all.
                        Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_Dew_Point_Temperature, "dew")
                        Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_InletWaterTemperature, "inlet")
                    End If

                    Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_PumpsTemperature, "pumps")

                End If
            End If

        ElseIf modLaserDefs.clsLaserSpec.byLaserStyle = 130 Then

            'New temperature sensors - designated Optics 1, Optics 2, Pumps, Ambient

            Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_Optics1Temp, "optics1")
            ' Style 130 has four temperature rows followed by one protection row, matching the
            ' four limit-helper calls and the setBurnBack call in updateDataGrid.
            Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_Optics2Temp, "optics2")
            Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_PumpsTemp, "pumps")
            Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_AmbientTemp, "ambient")

            'Burn back protection status - actually referred to as "Pump Protection"
            Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labBurnBackProtection_T, "burn back")

        Else

            ' Any other style shows case, spare and CMS temperatures plus burn back and back
            ' reflection rows, five rows that updateDataGrid fills in the same sequence.
            Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labCaseTemperature_T, "case")
            Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labSpareTemperature_T, "spare")
            Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labCMSTemperature_T, "CMS")

            Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labBurnBackProtection_T, "burn back")
            Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_labBackReflectionProtection, "back ref")

        End If

        ' Styles 129 and 130 get a fan demand row and style 130 also a fan speed row; other styles
        ' get one row labelled as fan speed but keyed as fan demand. updateDataGrid writes the
        ' percentage into the first of these and the rpm only for style 130.
        If modLaserDefs.clsLaserSpec.booFanFitted Then

            If modLaserDefs.clsLaserSpec.byLaserStyle = 129 Or modLaserDefs.clsLaserSpec.byLaserStyle = 130 Then
                Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_fanDemand, "fan demand")
                If modLaserDefs.clsLaserSpec.byLaserStyle = 130 Then Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labFanSpeed_T, "fan speed")
            Else
                Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labFanSpeed_T, "fan demand")
            End If
        End If

        ' Diode life is the last row when shown, after all other conditional rows.
        If modAppDefs.booDisplayDiodeLifeMeter Then

            Me.dgSysStatus.Rows.Add(My.Resources.led_green, rs_frmSystemStatus_labDiodeLife_T, "diode life")
        End If

        ' DoubleBuffered is a protected Control property, so it is set through reflection with
        ' non-public binding; this reduces flicker when the grid repaints on each timer tick.
        Dim dgvType As Type = dgSysStatus.[GetType]()
        Dim pi As PropertyInfo = dgvType.GetProperty("DoubleBuffered", BindingFlags.Instance Or BindingFlags.NonPublic)
        pi.SetValue(dgSysStatus, True, Nothing)

        ' Height covers the displayed rows plus 3 pixels and width the first three columns, so the
        ' grid is sized to its content.
        dgSysStatus.Height = dgSysStatus.Rows.GetRowsHeight(DataGridViewElementStates.Displayed) + 3
        Me.dgSysStatus.Width = Me.dgSysStatus.Columns(0).Width + Me.dgSysStatus.Columns(1).Width + Me.dgSysStatus.Columns(2).Width

        ' Clears the default selection so no row shows as highlighted.
        Me.dgSysStatus.ClearSelection()
    End Sub

    ''' <summary>
    ''' Refreshes the grid in the row order built by configureDataGrid, carrying rowIndex forward:
    ''' each section writes the value cell, then either sets the LED itself and increments, or hands
    ''' the row to a limit helper that colours the LED and returns the next index. Rows with no LED
    ''' logic here, such as the run timers and fan, keep the green LED they were created with. A
    ''' branch that skips a row here but not in configureDataGrid shifts the values of every row
    ''' below it.
    ''' </summary>
    Private Sub updateDataGrid()

        Dim rowIndex As Integer = 0

        'Laser Power and Status
        dgSysStatus.Item(valCol, rowIndex).Value = getFormattedLaserPower(modLaserDefs.clsLaserPower.objActual) + rs_PowerInWattsSymbol

        ' If the Laser is ON then show the RED led, else show a GREEN led
        dgSysStatus.Item(ledCol, rowIndex).Value = If(modLaserDefs.booLaserON, My.Resources.led_red, My.Resources.led_green)

        'Laser Energy
        rowIndex = rowIndex + 1

        ' Power and energy LEDs are not compared against limits: they are red while the laser is
        ' on and green otherwise.
        dgSysStatus.Item(valCol, rowIndex).Value = getFormattedLaserEnergy(modLaserDefs.clsLaserEnergy1.objActual) + rs_EnergyInJoulesSymbol

        ' If the Laser is ON then show the RED led, else show a GREEN led
        dgSysStatus.Item(ledCol, rowIndex).Value = If(modLaserDefs.booLaserON, My.Resources.led_red, My.Resources.led_green)


        'Laser Communications
        rowIndex = rowIndex + 1

        ' The message rate is shown as a whole number, but its LED is judged on the unrounded
        ' value with low limits, so a slow link is flagged; with an alarm level of 5 and a warning
        ' level of 10, a rate of 7 gives yellow and 4 gives red.
        dgSysStatus.Item(valCol, rowIndex).Value = Format(modLaserDefs.douSerialMessageRate, "0") & " " & rs_MsgPerSecUnits
        rowIndex = CInt(setLowLimitLEDs(rowIndex, CSng(modLaserDefs.douSerialMessageRate), modLaserDefs.intSlowRS232CommsAlarmLevel, modLaserDefs.intSlowRS232CommsWarningLevel))


        ' The lasers such as Argon and UV also have run timers supported, so the test is for booRunTimersSupported
        ' as opposed to byIsSensitiveLaserModel.
        If modLaserDefs.clsLaserSpec.booRunTimersSupported Then

            ' Read the run timers
            frmStart.ReadRunTimerStatus()

            ' ReadRunTimerStatus is called on each refresh before these three values are read;
            ' system and laser on times are converted from minutes, diode on time from seconds.
            dgSysStatus.Item(valCol, rowIndex).Value = ConvertMinutesToDaysHoursAndMinutes(modLaserDefs.douSystemOnTime)
            rowIndex = rowIndex + 1

            dgSysStatus.Item(valCol, rowIndex).Value = ConvertMinutesToDaysHoursAndMinutes(modLaserDefs.douLaserOnTime)
            rowIndex = rowIndex + 1

            dgSysStatus.Item(valCol, rowIndex).Value = ConvertSecondsToDaysHoursAndMinutes(modLaserDefs.douTotalDiodeOnTime)
            rowIndex = rowIndex + 1

        End If


        'Case temperature monitoring
        If modLaserDefs.clsLaserSpec.byLaserStyle = 129 Then

            ' Style 129 configurations 0 and 1 mirror the rows added in configureDataGrid; the CMS
            ' temperature is checked against the back reflection protection absolute limits rather
            ' than a CMS-specific pair.
            If modLaserDefs.clsLaserSpec.intBuildConfiguration = 1 Or modLaserDefs.clsLaserSpec.intBuildConfiguration = 0 Then

                dgSysStatus.Item(valCol, rowIndex).Value = Format(modLaserDefs.sinCaseTemperature, "0.0") + rs_DegreesCSymbol
                rowIndex = CInt(setHighLimitLEDs(rowIndex, modLaserDefs.sinCaseTemperature, modLaserDefs.sinCaseTemperatureHiAlarm, modLaserDefs.sinCaseTemperatureHiWarning))

                dgSysStatus.Item(valCol, rowIndex).Value = Format(modLaserDefs.sinSpareTemperature, "0.0") + rs_DegreesCSymbol
                rowIndex = CInt(setHighLimitLEDs(rowIndex, modLaserDefs.sinSpareTemperature, modLaserDefs.sinSpareTemperatureHiAlarm, modLaserDefs.sinSpareTemperatureHiWarning))

                dgSysStatus.Item(valCol, rowIndex).Value = Format(modLaserDefs.sinCMSTemperature, "0.0") + rs_DegreesCSymbol
                rowIndex = CInt(setHighLimitLEDs(rowIndex, modLaserDefs.sinCMSTemperature, modLaserDefs.sinBackReflectionProtectionAbsTempAlarm, modLaserDefs.sinBackReflectionProtectionAbsTempWarning))

                'Burn back
                If modLaserDefs.clsLaserSpec.vhpConfiguration = eVHPConfiguration.Enabled Then

                    ' setBurnBack fills its own value and LED and returns the next row; the two
                    ' back reflection rows after it show Active with green or Disabled with
                    ' yellow.
                    rowIndex = CInt(setBurnBack(rowIndex))


                    'Core back reflection protection
                    dgSysStatus.Item(valCol, rowIndex).Value = If(modLaserDefs.booCoreBackReflectionProtectionEnabled = True, rs_frmSystemStatus_labBackReflectionProtectionVal_T_Active, rs_frmSystemStatus_labBackReflectionProtectionVal_T_Disabled)
                    dgSysStatus.Item(ledCol, rowIndex).Value = If(modLaserDefs.booCoreBackReflectionProtectionEnabled = True, My.Resources.led_green, My.Resources.led_yellow)
                    rowIndex = rowIndex + 1

                    'CMS Back reflection protection
                    dgSysStatus.Item(valCol, rowIndex).Value = If(modLaserDefs.booCmsBackReflectionProtectionEnabled = True, rs_frmSystemStatus_labBackReflectionProtectionVal_T_Active, rs_frmSystemStatus_labBackReflectionProtectionVal_T_Disabled)
                    dgSysStatus.Item(ledCol, rowIndex).Value = If(modLaserDefs.booCmsBackReflectionProtectionEnabled = True, My.Resources.led_green, My.Resources.led_yellow)
                    rowIndex = rowIndex + 1
                End If


            ElseIf modLaserDefs.clsLaserSpec.intBuildConfiguration = 2 Or modLaserDefs.clsLaserSpec.intBuildConfiguration = 3 Then

                ' Because the K2 and Standard modes has the same slots, we will never have both PMC and 
                ' Diode Driver cards combined in the same K2 system. This is also the reason that if
                ' Pointer Mode is not found, then it can only default to K2 Mode.

                ' The K2 mode has been phased out since FiberView 4.00.00, therefore booLaserK2ModeDetected will only be
                ' evaluated True if there is ACTUALLY Dew Point Thermistor Power Source. Therefore FORCED TO MAKE EVAL'ed TO False
                If modLaserDefs.clsLaserSpec.intBuildConfiguration = 3 Then


                Else

                    'Configure depending on Diode Driver FW build number
                    If modLaserDefs.clsLaserSpec.booWaterCooled Then

                        ' The dew point row shows the dew point, while its LED compares the inlet
                        ' reading with the dew point plus the alarm and warning margins, low-limit
                        ' style. With a dew point of 12.0 and an alarm margin of 2.0, an inlet
                        ' reading of 13.5 is below 14.0 and turns the LED red.
                        dgSysStatus.Item(valCol, rowIndex).Value = Format(frmStart.LaserServerConnection.LaserData.RedPower_DewPoint(1), "0.0") + rs_DegreesCSymbol
                        rowIndex = CInt(setLowLimitLEDs(rowIndex, frmStart.LaserServerConnection.LaserData.RedPower_Therm5(1), (frmStart.LaserServerConnection.LaserData.RedPower_DewPoint(1) + frmStart.LaserServerConnection.LaserData.RedPower_DewPointAlarmLimit(1)), (frmStart.LaserServerConnection.LaserData.RedPower_DewPoint(1) + frmStart.LaserServerConnection.LaserData.RedPower_DewPointWarningLimit(1))))

                        ' The inlet row is checked against both high and low limits;
                        ' setHighLowLimitLEDs tests the high side first.
                        dgSysStatus.Item(valCol, rowIndex).Value = Format(frmStart.LaserServerConnection.LaserData.RedPower_Therm5(1), "0.0") + rs_DegreesCSymbol
                        rowIndex = CInt(setHighLowLimitLEDs(rowIndex, frmStart.LaserServerConnection.LaserData.RedPower_Therm5(1), frmStart.LaserServerConnection.LaserData.RedPower_Therm5HighAlarmLimit(1), frmStart.LaserServerConnection.LaserData.RedPower_Therm5HighWarningLimit(1), _
                                                                                     frmStart.LaserServerConnection.LaserData.RedPower_Therm5LowAlarmLimit(1), frmStart.LaserServerConnection.LaserData.RedPower_Therm5LowWarningLimit(1)))

                    End If

                    ' The pumps row is filled whether or not the unit is water cooled, matching
                    ' configureDataGrid, where it follows the optional dew and inlet rows.
                    dgSysStatus.Item(valCol, rowIndex).Value = Format(frmStart.LaserServerConnection.LaserData.RedPower_Therm4(1), "0.0") + rs_DegreesCSymbol
                    rowIndex = CInt(setHighLimitLEDs(rowIndex, frmStart.LaserServerConnection.LaserData.RedPower_Therm4(1), frmStart.LaserServerConnection.LaserData.RedPower_Therm4HighAlarmLimit(1), frmStart.LaserServerConnection.LaserData.RedPower_Therm4HighWarningLimit(1)))

                End If

            End If


        ElseIf modLaserDefs.clsLaserSpec.byLaserStyle = 130 Then

            'In the same order as the laser console ...

            'Optics 1 temp
            dgSysStatus.Item(valCol, rowIndex).Value = Format(frmStart.LaserServerConnection.LaserData.Optics1Temp, "0.0") & rs_DegreesCSymbol
            ' Style 130 values and limits come straight from the laser server data, each
            ' temperature with its own high limit pair; only the ambient row adds low limits as
            ' well.
            rowIndex = CInt(setHighLimitLEDs(rowIndex, frmStart.LaserServerConnection.LaserData.Optics1Temp, frmStart.LaserServerConnection.LaserData.Optics1HighAlarmLimit, frmStart.LaserServerConnection.LaserData.Optics1HighWarningLimit))

            'Optics 2 temp
            dgSysStatus.Item(valCol, rowIndex).Value = Format(frmStart.LaserServerConnection.LaserData.Optics2Temp, "0.0") & rs_DegreesCSymbol
            rowIndex = CInt(setHighLimitLEDs(rowIndex, frmStart.LaserServerConnection.LaserData.Optics2Temp, frmStart.LaserServerConnection.LaserData.Optics2HighAlarmLimit, frmStart.LaserServerConnection.LaserData.Optics2HighWarningLimit))

            'Pumps temp
            dgSysStatus.Item(valCol, rowIndex).Value = Format(frmStart.LaserServerConnection.LaserData.PumpsTemp, "0.0") & rs_DegreesCSymbol
            rowIndex = CInt(setHighLimitLEDs(rowIndex, frmStart.LaserServerConnection.LaserData.PumpsTemp, frmStart.LaserServerConnection.LaserData.PumpsHighAlarmLimit, frmStart.LaserServerConnection.LaserData.PumpsHighWarningLimit))

            'Ambient temp
            dgSysStatus.Item(valCol, rowIndex).Value = Format(frmStart.LaserServerConnection.LaserData.AmbientTemp, "0.0") & rs_DegreesCSymbol
            rowIndex = CInt(setHighLowLimitLEDs(rowIndex, frmStart.LaserServerConnection.LaserData.AmbientTemp, frmStart.LaserServerConnection.LaserData.AmbientHighAlarmLimit, frmStart.LaserServerConnection.LaserData.AmbientHighWarningLimit, _
                                                    frmStart.LaserServerConnection.LaserData.AmbientLowAlarmLimit, frmStart.LaserServerConnection.LaserData.AmbientLowWarningLimit))
            'Pump (burn back) protection
            rowIndex = CInt(setBurnBack(rowIndex))

        Else

            'Simulator Mode - BBP disabled test
            If modAppDefs.booSimulatorOn Then
                ' In simulator mode the shared protection limits and flags are overwritten on each
                ' refresh before they are used below, so the CMS reading is judged against 29.0
                ' for alarm and 25.0 for warning; a reading of 27.0 shows yellow. Both protection
                ' flags are set, so burn back and back reflection show as enabled.
                modLaserDefs.sinBackReflectionProtectionAbsTempAlarm = 29.0
                modLaserDefs.sinBackReflectionProtectionAbsTempWarning = 25.0
                modLaserDefs.booBurnBackProtectionEnabled = True
                modLaserDefs.booCoreBackReflectionProtectionEnabled = True
            End If

            'case temperature
            dgSysStatus.Item(valCol, rowIndex).Value = Format(modLaserDefs.sinCaseTemperature, "0.0") + rs_DegreesCSymbol
            rowIndex = CInt(setHighLimitLEDs(rowIndex, modLaserDefs.sinCaseTemperature, modLaserDefs.sinCaseTemperatureHiAlarm, modLaserDefs.sinCaseTemperatureHiWarning))

            'spare temperature
            dgSysStatus.Item(valCol, rowIndex).Value = Format(modLaserDefs.sinSpareTemperature, "0.0") + rs_DegreesCSymbol
            rowIndex = CInt(setHighLimitLEDs(rowIndex, modLaserDefs.sinSpareTemperature, modLaserDefs.sinSpareTemperatureHiAlarm, modLaserDefs.sinSpareTemperatureHiWarning))


            'CMS temperature
            dgSysStatus.Item(valCol, rowIndex).Value = Format(modLaserDefs.sinCMSTemperature, "0.0") + rs_DegreesCSymbol
            rowIndex = CInt(setHighLimitLEDs(rowIndex, modLaserDefs.sinCMSTemperature, modLaserDefs.sinBackReflectionProtectionAbsTempAlarm, modLaserDefs.sinBackReflectionProtectionAbsTempWarning))

            'Burn back
            rowIndex = CInt(setBurnBack(rowIndex))
            ' The back reflection row follows setBurnBack directly; yellow means protection is
            ' reported disabled.
            dgSysStatus.Item(valCol, rowIndex).Value = If(modLaserDefs.booCoreBackReflectionProtectionEnabled = True, rs_frmSystemStatus_labBackReflectionProtectionVal_T_Active, rs_frmSystemStatus_labBackReflectionProtectionVal_T_Disabled)
            dgSysStatus.Item(ledCol, rowIndex).Value = If(modLaserDefs.booCoreBackReflectionProtectionEnabled = True, My.Resources.led_green, My.Resources.led_yellow)
            rowIndex = rowIndex + 1

            ' Once there is a small doubt of whether the back reflection protection is active, then the LED is YELLOW.

        End If

        'Fan monitoring
        If modLaserDefs.clsLaserSpec.booFanFitted Then

            'fan
            dgSysStatus.Item(valCol, rowIndex).Value = Format(modLaserDefs.byFanSpeed, "") & rs_PercentageSymbol
            ' The fan percentage row gets no LED update; its LED stays as configured.
            rowIndex = rowIndex + 1

            If modLaserDefs.clsLaserSpec.byLaserStyle = 130 Then
                ' Only style 130 has the rpm row, matching configureDataGrid.
                dgSysStatus.Item(valCol, rowIndex).Value = Format(modLaserDefs.byFanSpeedRpm, "") & " rpm"
                rowIndex = rowIndex + 1
            End If

        End If

        'Diode life - can probably display this on basic form
        If modAppDefs.booDisplayDiodeLifeMeter Then

            ' Diode life shows two decimals and uses low limits, so a falling remaining life moves
            ' from green to yellow to red.
            dgSysStatus.Item(valCol, rowIndex).Value = Format(modLaserDefs.sinDiodeLifeRemaining, "0.00") & rs_PercentageSymbol
            rowIndex = CInt(setLowLimitLEDs(rowIndex, modLaserDefs.sinDiodeLifeRemaining, modLaserDefs.intDiodeLifeAlarmLevel, modLaserDefs.intDiodeLifeWarningLevel))
        End If


    End Sub

    ''' <summary>
    ''' Each tick first rewrites the primary/secondary user labels from the bit flags in
    ''' PrimaryCOMSStatus, then sets the connection icon and refreshes the grid. The label checks
    ''' run in sequence and each may overwrite the text, so later ones win: simulator mode overrides
    ''' the link checks, and a status equal to NOTCONNECTED overrides them all with a plain
    ''' secondary label.
    ''' </summary>
    Private Sub tmrUpdateDisplay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdateDisplay.Tick

        ' Displays the primary/secondary user and their relevant info.
        If modLaserDefs.clsLaserSpec.booTCPIPSupported Then

            ' With the POWERUP bit set, the TCPIP bit decides the role: set means this PC is shown
            ' as primary with the last primary IP address, clear means secondary with the
            ' primary's address in brackets.
            If (modLaserDefs.PrimaryCOMSStatus And eCOMSStatus.POWERUP) <> 0 Then

                If (modLaserDefs.PrimaryCOMSStatus And eCOMSStatus.TCPIP) <> 0 Then

                    primaryUserLbl.Text = rs_Primary_User & " = " & rs_PC & " " & rs_frmCommunicationsSettings_TCP_IP & ": " & modLaserDefs.LastPrimaryIPAddress
                    primaryUserInfo.Text = ""

                Else

                    primaryUserLbl.Text = rs_Secondary_User
                    primaryUserInfo.Text = "(" & rs_Primary_User & " = " & rs_PC & " " & rs_frmCommunicationsSettings_TCP_IP & ": " & modLaserDefs.LastPrimaryIPAddress & ")"
                End If

            End If

            ' Same rule for a serial link, triggered by either the RS232 or the RS422 bit; as
            ' primary the COM port number is shown.
            If (modLaserDefs.PrimaryCOMSStatus And (eCOMSStatus.RS232 Or eCOMSStatus.RS422)) <> 0 Then

                If (modLaserDefs.PrimaryCOMSStatus And eCOMSStatus.TCPIP) <> 0 Then

                    primaryUserLbl.Text = rs_Primary_User & " = " & rs_COMPort & " " & modAppDefs.bytLaserCommPort.ToString
                    primaryUserInfo.Text = ""

                Else

                    primaryUserLbl.Text = rs_Secondary_User
                    primaryUserInfo.Text = "(" & rs_Primary_User & " = " & rs_COMPort & ")"
                End If

            End If

            If modAppDefs.booSimulatorOn Then
                If (modLaserDefs.PrimaryCOMSStatus And eCOMSStatus.TCPIP) <> 0 Then

                    primaryUserLbl.Text = rs_Primary_User & " = " & rs_Simulation
                    primaryUserInfo.Text = ""

                Else

                    primaryUserLbl.Text = rs_Secondary_User
                    primaryUserInfo.Text = "(" & rs_Primary_User & " = " & rs_Simulation & ")"
                End If
            End If

            ' Compared for equality rather than by bit test, and placed last so it overrides the
            ' labels set above.
            If (modLaserDefs.PrimaryCOMSStatus = eCOMSStatus.NOTCONNECTED) Then

                primaryUserLbl.Text = rs_Secondary_User
                primaryUserInfo.Text = ""
            End If

        Else

            'this artifact remains when settings switch to a non-TCP/IP com port
            'start
            If primaryUserLbl.Text = "primary/secondary" Then

                ' Without TCP/IP support the labels are cleared only while they still hold the
                ' text "primary/secondary"; other text is left as it is.
                primaryUserLbl.Text = ""
                primaryUserInfo.Text = ""
            End If
            'end

        End If

        ' The icon depends only on the TCPIP bit: image 2 of frmMain's list when set, image 3 when
        ' clear.
        If (modLaserDefs.PrimaryCOMSStatus And eCOMSStatus.TCPIP) = 0 Then

            picPrimary.Image = frmMain.ImgeLstInternetImages.Images(3)
        Else

            picPrimary.Image = frmMain.ImgeLstInternetImages.Images(2)
        End If

        ' The grid refresh runs on each tick, whichever label branch was taken.
        updateDataGrid()

    End Sub

    ''' <summary>
    ''' Every thirty seconds, when run timers are supported, passes the ReadTimers command to
    ''' frmStart as a single communications task; updateDataGrid separately calls ReadRunTimerStatus
    ''' on each refresh.
    ''' </summary>
    Private Sub tmrThirtySeconds_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrThirtySeconds.Tick

        If modLaserDefs.clsLaserSpec.booRunTimersSupported Then
            frmStart.ExecuteSingleCommunicationsTask("ReadTimers,1,1")

        End If


    End Sub

    ''' <summary>
    ''' Colours one row's LED against upper limits with strict comparisons and returns rowIndex + 1
    ''' so callers can chain rows. With an alarm limit of 45 and a warning limit of 40, a value of
    ''' 45.0 is yellow, 45.1 red and 40.0 green. The function has no declared return type, so it
    ''' returns Object and callers wrap the result in CInt.
    ''' </summary>
    Private Function setHighLimitLEDs(ByVal rowIndex As Integer, ByVal actualValue As Single, ByVal highAlarmLim As Single, ByVal highWarnLim As Single)

        If actualValue > highAlarmLim Then
            dgSysStatus.Item(ledCol, rowIndex).Value = My.Resources.led_red
        ElseIf actualValue > highWarnLim Then
            dgSysStatus.Item(ledCol, rowIndex).Value = My.Resources.led_yellow
        Else
            dgSysStatus.Item(ledCol, rowIndex).Value = My.Resources.led_green
        End If

        Return rowIndex + 1

    End Function

    ''' <summary>
    ''' Mirror of setHighLimitLEDs for quantities that are bad when low: strictly below the alarm
    ''' limit is red, strictly below the warning limit yellow, anything else green. With alarm 10
    ''' and warning 20, a value of 15 is yellow, 10 is also yellow and 9 is red.
    ''' </summary>
    Private Function setLowLimitLEDs(ByVal rowIndex As Integer, ByVal actualValue As Single, ByVal lowAlarmLim As Single, ByVal lowWarnLim As Single)

        If actualValue < lowAlarmLim Then
            dgSysStatus.Item(ledCol, rowIndex).Value = My.Resources.led_red
        ElseIf actualValue < lowWarnLim Then
            dgSysStatus.Item(ledCol, rowIndex).Value = My.Resources.led_yellow
        Else
            dgSysStatus.Item(ledCol, rowIndex).Value = My.Resources.led_green
        End If

        Return rowIndex + 1

    End Function

    ''' <summary>
    ''' High limits are tested before low ones, so a value that meets both, which needs overlapping
    ''' limits, is coloured by the high side. With high alarm 50, high warning 45, low alarm 5 and
    ''' low warning 10, a reading of 8 is yellow, 47 yellow, 3 red and 30 green.
    ''' </summary>
    Private Function setHighLowLimitLEDs(ByVal rowIndex As Integer, ByVal actualValue As Single, ByVal highAlarmLim As Single, ByVal highWarnLim As Single, _
                            ByVal lowAlarmLim As Single, ByVal lowWarnLim As Single)

        If actualValue > highAlarmLim Then
            dgSysStatus.Item(ledCol, rowIndex).Value = My.Resources.led_red
        ElseIf actualValue > highWarnLim Then
            dgSysStatus.Item(ledCol, rowIndex).Value = My.Resources.led_yellow
        ElseIf actualValue < lowAlarmLim Then
            dgSysStatus.Item(ledCol, rowIndex).Value = My.Resources.led_red
        ElseIf actualValue < lowWarnLim Then
            dgSysStatus.Item(ledCol, rowIndex).Value = My.Resources.led_yellow
        Else
            dgSysStatus.Item(ledCol, rowIndex).Value = My.Resources.led_green
        End If
        Return rowIndex + 1

    End Function


    ''' <summary>
    ''' Shows burn back protection as Active with green when enabled and clsActiveSet.objActual is
    ''' nonzero, Tripped with red when enabled and it is zero, and Disabled with yellow when not
    ''' enabled. Like the limit helpers, it returns the next row index.
    ''' </summary>
    Private Function setBurnBack(ByVal rowIndex As Integer)

        If modLaserDefs.booBurnBackProtectionEnabled And clsActiveSet.objActual <> 0 Then

            dgSysStatus.Item(valCol, rowIndex).Value = rs_frmSystemStatus_labBurnBackProtectionVal_T_Active
            dgSysStatus.Item(ledCol, rowIndex).Value = My.Resources.led_green

        ElseIf modLaserDefs.booBurnBackProtectionEnabled And clsActiveSet.objActual = 0 Then

            dgSysStatus.Item(valCol, rowIndex).Value = rs_frmSystemStatus_labBurnBackProtectionVal_T_Tripped
            dgSysStatus.Item(ledCol, rowIndex).Value = My.Resources.led_red

        ElseIf modLaserDefs.booBurnBackProtectionEnabled = False Then

            dgSysStatus.Item(valCol, rowIndex).Value = rs_frmSystemStatus_labBurnBackProtectionVal_T_Disabled
            dgSysStatus.Item(ledCol, rowIndex).Value = My.Resources.led_yellow
        End If

        Return rowIndex + 1

    End Function

    ''' <summary>
    ''' Rows whose value text contains a percent sign are drawn as a bar: the percentage symbol text
    ''' is stripped, the rest is converted to a whole number with CInt and passed to PaintCellBar,
    ''' and other rows fall through to default painting. CInt rounds halves to even, so a diode life
    ''' of 86.50 becomes 86. Setting Handled stops the grid drawing the cell itself.
    ''' </summary>
    Private Sub dgSysStatus_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgSysStatus.CellPainting

        If Not dgSysStatus.Item(valCol, e.RowIndex).Value.Contains("%") Then Exit Sub
        Dim percentStr As String = dgSysStatus.Item(valCol, e.RowIndex).Value.Replace(rs_PercentageSymbol, "")
        e.Handled = True
        PaintCellBar(Color.Green, e, CInt(percentStr))

    End Sub

    ''' <summary>
    ''' Draws a bar gauge in the cell: background, a dim grey frame inset 3 pixels, a white interior
    ''' inset 4, then a light grey fill whose width is the percentage of the interior width, rounded
    ''' by adding 0.49 before CInt. For a cell 107 pixels wide the interior is 100 pixels, so 87
    ''' percent gives 87.49 and a fill of 87 pixels. The cell content and border are painted over
    ''' the bar afterwards, and any exception while drawing is caught and ignored.
    ''' </summary>
    Public Shared Sub PaintCellBar(ByVal percColour As Color, ByVal e As DataGridViewCellPaintingEventArgs, ByVal percValue As Integer)

        Try
            Dim rect As New Rectangle(e.CellBounds.X - 1, e.CellBounds.Y - 1, e.CellBounds.Width, e.CellBounds.Height)
            e.PaintBackground(e.CellBounds, True)
            e.Graphics.DrawRectangle(Pens.DimGray, New Rectangle(rect.X + 3, rect.Y + 3, rect.Width - 6, rect.Height - 6))

            e.Graphics.FillRectangle(Brushes.White, New Rectangle(rect.X + 4, rect.Y + 4, rect.Width - 7, rect.Height - 7))
            e.Graphics.FillRectangle(Brushes.LightGray, New Rectangle(rect.X + 4, rect.Y + 4, CInt(((rect.Width - 7) * percValue * 0.01) + 0.49), rect.Height - 7))

            e.PaintContent(rect)
            e.Paint(rect, DataGridViewPaintParts.Border)

            e.Handled = True
        Catch ex As Exception

        End Try

    End Sub

End Class
