' Builds and runs the soak-and-cycle test form's grids and its scheduler polling.
' PopulateDataGrids fills the cycle grid with 20 default step rows. It also fills the soak grid
' with one row per monitored value, and the row set depends on the laser style, build
' configuration and modulator or module count read from frmStart.LaserServerConnection.
' AddTasksToScheduler registers periodic read tasks with frmStart's scheduler as comma-separated
' command strings. On close, DeleteTasksFromScheduler removes them again unless another open
' window still relies on them. The grid event handlers limit the cycle grid's numeric columns to
' digits, normalise their text, and move the selection after a checkbox click.
Imports FLCONST2.LaserConstants
Imports FiberView.My.Resources.FiberViewResource


Partial Public Class FrmSoakAndCycle
    Inherits System.Windows.Forms.Form

#Region "Members"

#End Region


#Region "Methods"

#Region "Populate Data Grids"
    ''' <summary>
    ''' The soak grid's row order is fixed here and recorded through modulatorStartIndex, so any row
    ''' inserted or removed before the modulator section shifts that index for whatever reads it.
    ''' </summary>
    Private Sub PopulateDataGrids()
        Dim i As Byte

        ' Step numbers 1 to 20 fit the Byte counter, and i.ToString becomes the visible step label
        ' in the first cell.
        For i = 1 To 20

            Dim dr As New DataGridViewRow
            ' CreateCells takes the values in column order, giving seven cells per row. Columns 3
            ' to 5 hold the numeric fields that TbKeyPress and CellValueChanged police, and column
            ' 6 is the checkbox, which starts False.
            dr.CreateCells(cycleDataGrid, i.ToString, "1", "Off", 0, 0, 1, False)
            cycleDataGrid.Rows.Add(dr)
        Next

        'add soak parameters
        soakDataGrid.Rows.Add(rs_frmLogs_Laser_State, True, "")
        ' Every soak row has three cells: the label, the enabled flag in column 1, and an empty
        ' value cell.
        soakDataGrid.Rows.Add(rs_frmMain_Power, True, "")
        soakDataGrid.Rows.Add(rs_frmMain_Energy, True, "")
        ' The And and Or here are VB's non-short-circuit operators, but the parentheses keep the
        ' grouping intended. Style 129 with build configuration 2 or 3 gets dew point, inlet water
        ' and pump temperatures. Any other style 129 falls through to the case, spare and CMS
        ' red-power labels below.
        If modLaserDefs.clsLaserSpec.byLaserStyle = 129 And (modLaserDefs.clsLaserSpec.intBuildConfiguration = 2 Or modLaserDefs.clsLaserSpec.intBuildConfiguration = 3) Then
            soakDataGrid.Rows.Add(rs_Dew_Point_Temperature, True, "")
            soakDataGrid.Rows.Add(rs_InletWaterTemperature, True, "")
            soakDataGrid.Rows.Add(rs_PumpsTemperature, True, "")
        ElseIf modLaserDefs.clsLaserSpec.byLaserStyle = 129 Then
            soakDataGrid.Rows.Add(rs_frmSystemOverView_labCaseTemperature_T, True, "")
            soakDataGrid.Rows.Add(rs_frmSystemOverView_labSpareTemperatureRedPower_T, True, "")
            soakDataGrid.Rows.Add(rs_frmSystemOverView_labCMSTemperatureRedPower_T, True, "")
        ElseIf modLaserDefs.clsLaserSpec.byLaserStyle = 130 Then
            ' Style 130 is the only branch that adds four temperature rows rather than three.
            soakDataGrid.Rows.Add(rs_Optics1Temperature, True, "")
            soakDataGrid.Rows.Add(rs_Optics2Temperature, True, "")
            soakDataGrid.Rows.Add(rs_PumpsTemperature, True, "")
            soakDataGrid.Rows.Add(rs_AmbientTemperature, True, "")
        Else
            soakDataGrid.Rows.Add(rs_frmSystemOverView_labCaseTemperature_T, True, "")
            soakDataGrid.Rows.Add(rs_frmSystemOverView_labSpareTemperature_T, True, "")
            soakDataGrid.Rows.Add(rs_frmSystemOverView_labCMSTemperature_T, True, "")
        End If
        soakDataGrid.Rows.Add(rs_frmParameterStatus_frmParameterStatus_T_Active_Parameter_Set, True, "")
        soakDataGrid.Rows.Add(rs_BurstModeOutputSetting, True, "")
        soakDataGrid.Rows.Add(rs_msmMode_ControlMode, True, "")
        soakDataGrid.Rows.Add(rs_SolenoidDemand, True, "")
        soakDataGrid.Rows.Add(rs_Current_Demand, True, "")
        soakDataGrid.Rows.Add(rs_labSystemOnTime, True, "")
        soakDataGrid.Rows.Add(rs_labLaserOnTime, True, "")
        soakDataGrid.Rows.Add(rs_labDiodeOnTime, True, "")
        soakDataGrid.Rows.Add(rs_frmAdvancedDiagnostics_labMonitorChannel1Title_T, True, "")
        soakDataGrid.Rows.Add(rs_frmAdvancedDiagnostics_labMonitorChannel2Title_T, True, "")
        soakDataGrid.Rows.Add(rs_frmAdvancedDiagnostics_labMonitorChannel3Title_T, True, "")
        soakDataGrid.Rows.Add(rs_frmAdvancedDiagnostics_labMonitorChannel4Title_T, True, "")
        soakDataGrid.Rows.Add(rs_frmAdvancedDiagnostics_labMonitorChannel5Title_T, True, "")
        soakDataGrid.Rows.Add(rs_frmAdvancedDiagnostics_labMonitorChannel6Title_T, True, "")
        soakDataGrid.Rows.Add(rs_frmAdvancedDiagnostics_labMonitorChannel7Title_T, True, "")
        soakDataGrid.Rows.Add(rs_frmAdvancedDiagnostics_labMonitorChannel8Title_T, True, "")
        soakDataGrid.Rows.Add(rs_frmAdvancedDiagnostics_labMonitorChannel9Title_T, True, "")
        soakDataGrid.Rows.Add(rs_frmAdvancedDiagnostics_labMonitorChannel10Title_T, True, "")
        soakDataGrid.Rows.Add(rs_frmAdvancedDiagnostics_labMonitorChannel11Title_T, True, "")
        soakDataGrid.Rows.Add(rs_frmAdvancedDiagnostics_labMonitorChannel12Title_T, True, "")
        soakDataGrid.Rows.Add(rs_frmAdvancedDiagnostics_labMonitorChannel13Title_T, True, "")
        soakDataGrid.Rows.Add(rs_SolenoidEnabled, True, "")
        If modLaserDefs.clsLaserSpec.byLaserStyle = 130 Then
            ' The fan speed label is added twice, told apart only by the literal " %" and " rpm"
            ' suffixes.
            soakDataGrid.Rows.Add(rs_FanSpeed & " %", True, "")
            soakDataGrid.Rows.Add(rs_FanSpeed & " rpm", True, "")
        End If


        ' The memory read rows use literal English labels rather than resource strings. Unlike
        ' every other row, they start with the enabled flag False.
        If modLaserDefs.clsLaserSpec.byLaserStyle = 129 Or modLaserDefs.clsLaserSpec.byLaserStyle = 130 Then
            ' Build configurations 0 and 1 get the power and back-reflection labels. Any other
            ' configuration, including 2 and 3, gets PDOF1, PDOF2 and three rows marked unused, so
            ' the row count is five either way.
            If modLaserDefs.clsLaserSpec.intBuildConfiguration = 1 Or modLaserDefs.clsLaserSpec.intBuildConfiguration = 0 Then
                soakDataGrid.Rows.Add("MEM Read P1 - Output power", False, "")
                soakDataGrid.Rows.Add("MEM Read P2 - Back reflection cladding", False, "")
                soakDataGrid.Rows.Add("MEM Read P3 - Output power", False, "")
                soakDataGrid.Rows.Add("MEM Read P4 - Back Reflection core", False, "")
                soakDataGrid.Rows.Add("MEM Read P5 - Pierce detect", False, "")
            Else
                soakDataGrid.Rows.Add("MEM Read P1 - PDOF1", False, "")
                soakDataGrid.Rows.Add("MEM Read P2 - PDOF2", False, "")
                soakDataGrid.Rows.Add("MEM Read P3 - unused", False, "")
                soakDataGrid.Rows.Add("MEM Read P4 - unused", False, "")
                soakDataGrid.Rows.Add("MEM Read P5 - unused", False, "")
            End If
        End If

        'modulator index is at the end of the full set of laser registers added to the grid.
        modulatorStartIndex = CByte(soakDataGrid.Rows.Count)

        ' Styles 1 and 3 add a block of 14 rows for each modulator present. Style 129 adds a block
        ' of 26 rows for each laser module. Any other style adds no rows after
        ' modulatorStartIndex.
        If modLaserDefs.clsLaserSpec.byLaserStyle = 1 Or modLaserDefs.clsLaserSpec.byLaserStyle = 3 Then
            Dim nModulatorIndex As Integer
            Dim byHPFLNumberOfModulators As Byte

            'loop through modulators adding headers
            For nModulatorIndex = 1 To 6

                ' The modulator mask is read again on every pass of the loop, so all six tests use
                ' the connection's value at the time each pass runs.
                byHPFLNumberOfModulators = frmStart.LaserServerConnection.LaserData.HPFLNumberOfModulators

                ' Modulator n is present when bit n of the mask is set, counting from bit 1, so
                ' bit 0 is never tested. For example, a mask of 6 (binary 110) adds blocks for
                ' modulators 1 and 2 only, giving 28 rows.
                If (byHPFLNumberOfModulators And (1 << nModulatorIndex)) <> 0 Then

                    soakDataGrid.Rows.Add(rs_Modulator & " " & nModulatorIndex.ToString & " " & rs_labDiodeOnTime, True, "")
                    soakDataGrid.Rows.Add(rs_Modulator & " " & nModulatorIndex.ToString & " " & rs_Power_Monitor_A, True, "")
                    soakDataGrid.Rows.Add(rs_Modulator & " " & nModulatorIndex.ToString & " " & rs_Power_Monitor_B, True, "")
                    soakDataGrid.Rows.Add(rs_Modulator & " " & nModulatorIndex.ToString & " " & rs_Diode_Tray_Temperature, True, "")
                    soakDataGrid.Rows.Add(rs_Modulator & " " & nModulatorIndex.ToString & " " & rs_Laser_Tray_Temperature, True, "")
                    soakDataGrid.Rows.Add(rs_Modulator & " " & nModulatorIndex.ToString & " " & rs_CMS_Temperature, True, "")
                    soakDataGrid.Rows.Add(rs_Modulator & " " & nModulatorIndex.ToString & " " & rs_Spare_Tray_Temperature, True, "")
                    soakDataGrid.Rows.Add(rs_Modulator & " " & nModulatorIndex.ToString & " " & rs_Current_Demand, True, "")
                    soakDataGrid.Rows.Add(rs_Modulator & " " & nModulatorIndex.ToString & " " & rs_Supply_Monitor_1, True, "")
                    soakDataGrid.Rows.Add(rs_Modulator & " " & nModulatorIndex.ToString & " " & rs_Supply_Monitor_2, True, "")
                    soakDataGrid.Rows.Add(rs_Modulator & " " & nModulatorIndex.ToString & " " & rs_FCMS_Voltage, True, "")
                    soakDataGrid.Rows.Add(rs_Modulator & " " & nModulatorIndex.ToString & " " & rs_AmbientTemp, True, "")
                    soakDataGrid.Rows.Add(rs_Modulator & " " & nModulatorIndex.ToString & " " & rs_Humidity, True, "")
                    soakDataGrid.Rows.Add(rs_Modulator & " " & nModulatorIndex.ToString & " " & rs_DewPoint, True, "")

                End If

            Next
        ElseIf modLaserDefs.clsLaserSpec.byLaserStyle = 129 Then

            Dim nModulatorStartIndex As Integer
            ' When lmCount is 0 or less, the loop body never runs and no module rows are added.
            Dim byLMCount As Integer = frmStart.LaserServerConnection.LaserData.lmCount

            For nModulatorStartIndex = 1 To byLMCount
                ' Each module block has 26 rows. The labels are built as module word, module
                ' number, then field name, and some carry a " raw val" or index suffix.
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_OnTime, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_EmitTime, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_BDOVoltage, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_BDOVoltage & " raw val", True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_ExternalSetpoint, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_PDOF1, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_PDOF1 & " raw val", True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_PDOF2, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_PDOF2 & " raw val", True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_Humidity, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_DewPoint, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_FanSpeed, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_FanPWMValue, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_Optics1Temperature, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_Optics2Temperature, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_Thermistor3, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_PumpsTemperature, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_InletWaterTemperature, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_AmbientTemperature, True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_Status & " 0", True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_Status & " 1", True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_DigitalIO & " 0", True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_DigitalIO & " 1", True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_DigitalIO & " 2", True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_DigitalIO & " 3", True, "")
                soakDataGrid.Rows.Add(rs_Module & " " & nModulatorStartIndex.ToString & " " & rs_DigitalIO & " 4", True, "")
            Next

        End If

        ' The select-all box is ticked only after every row exists.
        soakEnabledAllChkBx.Checked = True
    End Sub
#End Region

#Region "Scheduler Tasks"

    ''' <summary>
    ''' Each task is a comma-separated command name followed by its arguments.
    ''' DeleteTasksFromScheduler rebuilds these exact strings to remove them, so a change to any
    ''' string here has to be matched there.
    ''' </summary>
    Private Sub AddTasksToScheduler()
        ' This memory read is added for every laser style. The trailing "162,26" is passed through
        ' unchanged.
        frmStart.AddSchedulerTask("MemoryRead," & Format(LaserControlZones.HeadA, "") & ",1," & Format(ControlZoneDevices.Memory_Channel, "") & "," & "162,26")

        If modLaserDefs.clsLaserSpec.byLaserStyle = 1 Or modLaserDefs.clsLaserSpec.byLaserStyle = 3 Then

            ' One modulator status task is queued per entry in modulatorNum, using the entry's
            ' numeric value as the argument. An empty collection queues nothing.
            If modulatorNum.Count > 0 Then
                For Each mo As Byte In modulatorNum
                    frmStart.AddSchedulerTask("ReadHPFLModulatorStatus," & Convert.ToString(mo))
                Next
            End If

        End If

        ' Each module from 1 to lmCount gets a timers task and a zone status task, so a count of 3
        ' adds six tasks.
        If modLaserDefs.clsLaserSpec.byLaserStyle = 129 And frmStart.LaserServerConnection.LaserData.lmCount > 0 Then

            Dim nModIndex As Integer
            Dim byLMCount As Integer = frmStart.LaserServerConnection.LaserData.lmCount

            For nModIndex = 1 To byLMCount
                frmStart.AddSchedulerTask("ReadTimers," & Format(LaserControlZones.Module_, "") & "," & Convert.ToString(nModIndex))
                frmStart.AddSchedulerTask("ReadZoneStatus," & Format(LaserControlZones.Module_, "") & "," & Convert.ToString(nModIndex))
            Next

        End If

        ' Both solenoid reads are added as a pair, only when the connection reports a solenoid
        ' fitted.
        If frmStart.LaserServerConnection.LaserData.booSolenoidFitted Then
            frmStart.AddSchedulerTask("ReadSolenoidState,2,1")
            frmStart.AddSchedulerTask("ReadSolenoidState,1,1")
        End If

    End Sub

    ''' <summary>
    ''' Tasks that another open window also polls are kept, which is checked through
    ''' Application.OpenForms. otherWindowOpen is never reset once set, so a window found in an
    ''' earlier check also keeps tasks in later checks. For example, with style 129 and a laser
    ''' modules window open, the flag becomes True at the module check. The 162,26, 182,2 and 222,2
    ''' memory reads are then kept even when no advanced diagnostics window is open.
    ''' </summary>
    Private Sub DeleteTasksFromScheduler()
        Dim otherWindowOpen As Boolean = False

        If modLaserDefs.clsLaserSpec.byLaserStyle = 1 Or modLaserDefs.clsLaserSpec.byLaserStyle = 3 Then
            ' An open advanced diagnostics window keeps the per-modulator status tasks for styles
            ' 1 and 3.
            If (From advDiag As frmAdvancedDiagnostics In Application.OpenForms.OfType(Of frmAdvancedDiagnostics)).Any() Then otherWindowOpen = True
            If modulatorNum.Count > 0 Then
                If otherWindowOpen = False Then
                    For Each mo As Byte In modulatorNum
                        frmStart.DeleteSchedulerTask("ReadHPFLModulatorStatus," & Convert.ToString(mo))
                    Next
                End If
            End If
        End If

        If modLaserDefs.clsLaserSpec.byLaserStyle = 129 And frmStart.LaserServerConnection.LaserData.lmCount > 0 Then
            ' An open laser modules window keeps all per-module timer and zone status tasks.
            If (From advDiag As frmLaserModules In Application.OpenForms.OfType(Of frmLaserModules)).Any() Then otherWindowOpen = True
            If otherWindowOpen = False Then
                Dim nModIndex As Integer
                Dim byLMCount As Integer = frmStart.LaserServerConnection.LaserData.lmCount

                For nModIndex = 1 To byLMCount
                    frmStart.DeleteSchedulerTask("ReadTimers," & Format(LaserControlZones.Module_, "") & "," & Convert.ToString(nModIndex))
                    frmStart.DeleteSchedulerTask("ReadZoneStatus," & Format(LaserControlZones.Module_, "") & "," & Convert.ToString(nModIndex))
                Next
            End If
            ' The zone status task for module 1 is added back after the deletions, whether or not
            ' any were deleted, so it stays scheduled after this form closes. Whether an add on
            ' top of a kept task creates a second entry depends on AddSchedulerTask.
            frmStart.AddSchedulerTask("ReadZoneStatus," & Format(LaserControlZones.Module_, "") & "," & Convert.ToString(1))
        End If

        If frmStart.LaserServerConnection.LaserData.booSolenoidFitted Then
            ' The Then branch is empty, so the solenoid reads are deleted only when no laser
            ' status window is open. This check does not touch otherWindowOpen.
            If (From laserStatus As frmLaserStatus In Application.OpenForms.OfType(Of frmLaserStatus)).Any() Then
            Else
                frmStart.DeleteSchedulerTask("ReadSolenoidState,2,1")
                frmStart.DeleteSchedulerTask("ReadSolenoidState,1,1")
            End If
        End If
        ' This check can set the flag for any laser style, so an open advanced diagnostics window
        ' also keeps the memory reads guarded below.
        If (From advDiag As frmAdvancedDiagnostics In Application.OpenForms.OfType(Of frmAdvancedDiagnostics)).Any() Then otherWindowOpen = True
        If otherWindowOpen = False Then
            frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserControlZones.HeadA, "") & ",1," & Format(ControlZoneDevices.Memory_Channel, "") & "," & "162,26")
        End If
        ' The 124,2, 178,2 and 220,2 memory reads are deleted regardless of which other windows
        ' are open. The 182,2 and 222,2 reads depend on the flag.
        frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserControlZones.HeadA, "") & ",1," & Format(ControlZoneDevices.Memory_Channel, "") & "," & "124,2")
        frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserControlZones.HeadA, "") & ",1," & Format(ControlZoneDevices.Memory_Channel, "") & "," & "178,2")
        If otherWindowOpen = False Then
            frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserControlZones.HeadA, "") & ",1," & Format(ControlZoneDevices.Memory_Channel, "") & "," & "182,2")
            frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserControlZones.HeadA, "") & ",1," & Format(ControlZoneDevices.Memory_Channel, "") & "," & "222,2")
        End If
        frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserControlZones.HeadA, "") & ",1," & Format(ControlZoneDevices.Memory_Channel, "") & "," & "220,2")
    End Sub
#End Region

#End Region

#Region "Events"

    ''' <summary>
    ''' While a cycle is running, closing needs a Yes answer, which stops the cycle before the form
    ''' goes. No sets e.Cancel and the form stays open. Tasks are deleted only when the close goes
    ''' ahead, so a cancelled close keeps all polling in place.
    ''' </summary>
    Private Sub FrmSoakAndCycle_FormClosing(ByVal sender As System.Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If cycleStatus = CycleState.Running Then
            If MessageBox.Show(rs_frmCycleTest_The_Cycle_Test_is_running_ & Environment.NewLine & rs_frmCycleTest_Are_you_sure_you_want_to_abort_the_test_and_exit_, rs_frmCycleTest_Abort_Test, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                StopCycle()
            Else
                e.Cancel = True
            End If
        End If
        If Not e.Cancel Then
            DeleteTasksFromScheduler()
        End If
    End Sub

    ''' <summary>
    ''' This handler receives key presses both from the grid itself, through the Handles clause, and
    ''' from the editing TextBox it is attached to in EditingControlShowing. In columns 3 to 5, only
    ''' the digits 0 to 9 and Backspace get through, and any other key is swallowed by setting
    ''' e.Handled. That blocks minus signs, decimal points and spaces.
    ''' </summary>
    Private Sub TbKeyPress(ByVal sender As System.Object, ByVal e As KeyPressEventArgs) Handles cycleDataGrid.KeyPress
        ' The column test runs on each key press, so the handler stays harmless in other columns
        ' even if it is still attached to a reused TextBox.
        If cycleDataGrid.CurrentCell.ColumnIndex = 3 Or cycleDataGrid.CurrentCell.ColumnIndex = 4 Or cycleDataGrid.CurrentCell.ColumnIndex = 5 Then
            If "0123456789".IndexOf(e.KeyChar) = -1 Then
                If e.KeyChar <> Convert.ToChar(System.Windows.Forms.Keys.Back) Then
                    e.Handled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The grid may hand out the same editing TextBox for many cells. Removing the handler before
    ''' adding it keeps at most one subscription, so a key press is not handled twice.
    ''' </summary>
    Private Sub cycleDataGrid_EditingControlShowing(ByVal sender As System.Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles cycleDataGrid.EditingControlShowing
        If cycleDataGrid.CurrentCell.ColumnIndex = 3 Or cycleDataGrid.CurrentCell.ColumnIndex = 4 Or cycleDataGrid.CurrentCell.ColumnIndex = 5 Then
            Dim tb As TextBox = TryCast(e.Control, TextBox)
            If tb IsNot Nothing Then
                RemoveHandler tb.KeyPress, AddressOf TbKeyPress
                AddHandler tb.KeyPress, AddressOf TbKeyPress
            End If
        End If
    End Sub

    ''' <summary>
    ''' For columns 3 to 5, the handler turns an empty cell into 0 and round-trips the text through
    ''' a 16-bit integer, so "007" is stored back as "7". Text outside the Int16 range, such as
    ''' "40000", makes Convert.ToInt16 throw, and the empty Catch leaves the cell as typed. Writing
    ''' Value back raises this event again, but the second pass finds text that is already
    ''' normalised.
    ''' </summary>
    Private Sub cycleDataGrid_CellValueChanged(ByVal sender As System.Object, ByVal e As DataGridViewCellEventArgs) Handles cycleDataGrid.CellValueChanged
        Try
            If cycleDataGrid.CurrentCell IsNot Nothing Then
                ' The columns are chosen by CurrentCell rather than by e.ColumnIndex, so the
                ' normalising applies to whichever cell is current when the event fires.
                If cycleDataGrid.CurrentCell.ColumnIndex = 3 Or cycleDataGrid.CurrentCell.ColumnIndex = 4 Or cycleDataGrid.CurrentCell.ColumnIndex = 5 Or cycleDataGrid.CurrentCell.ColumnIndex = 6 Then
                    ' The check box keeps its own True or False: Mono's cell draws no text form of it.
                    If cycleDataGrid.CurrentCell.ColumnIndex <> 6 Then
                        If cycleDataGrid.CurrentCell.Value = "" Then
                            cycleDataGrid.CurrentCell.Value = 0
                        End If
                        Dim intValue As Short = Convert.ToInt16(cycleDataGrid.CurrentCell.Value)
                        cycleDataGrid.CurrentCell.Value = Convert.ToString(intValue)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A click on the checkbox in column 6 stores the value as text and moves the selection to the
    ''' same column in the next row. On the last row, the selection wraps back to row 0.
    ''' </summary>
    Private Sub cycleDataGrid_CellContentClick(ByVal sender As System.Object, ByVal e As DataGridViewCellEventArgs) Handles cycleDataGrid.CellContentClick
        If cycleDataGrid.CurrentCell.ColumnIndex = 6 Then
            cycleDataGrid.CurrentCell.Value = Convert.ToString(cycleDataGrid.CurrentCell.Value)
            If e.RowIndex <> cycleDataGrid.Rows.Count - 1 Then
                cycleDataGrid(6, e.RowIndex + 1).Selected = True
            Else
                cycleDataGrid(6, 0).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The soak grid works the same way for its enabled column 1. On the last row, though, the
    ''' selection steps back to the row above instead of wrapping to the top.
    ''' </summary>
    Private Sub soakDataGrid_CellContentClick(ByVal sender As System.Object, ByVal e As DataGridViewCellEventArgs) Handles soakDataGrid.CellContentClick
        If soakDataGrid.CurrentCell.ColumnIndex = 1 Then
            soakDataGrid.CurrentCell.Value = Convert.ToString(soakDataGrid.CurrentCell.Value)
            If e.RowIndex <> soakDataGrid.Rows.Count - 1 Then
                soakDataGrid(1, e.RowIndex + 1).Selected = True
            Else
                soakDataGrid(1, e.RowIndex - 1).Selected = True
            End If
        End If
    End Sub
#End Region

End Class
