Imports FLCONST2.LaserConstants
Imports LaserData.LaserData

Partial Public Class frmAdvancedDiagnostics
    Inherits System.Windows.Forms.Form

    'Handles the FormClosing Event
    Private Sub frmAdvancedDiagnostics_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'Is the Soak Cycle Dialogue open?
        If Application.OpenForms.OfType(Of FrmSoakAndCycle).Any Then soakCycleFrmOpen = True


        'Only remove this task if it has been added in the first place!

        If clsLaserSpec.booFanCoolingSupported And clsLaserSpec.booFanFitted Then

            If clsLaserSpec.byLaserStyle <> LaserStyles.SerialToCAN Then
                'Stop polling the fan status
                frmStart.ExecuteSingleCommunicationsTask("TestFanSpeed,0")
            End If

        End If

        If clsLaserSpec.byLaserStyle = LaserStyles.Ultra_Le_S_LP Then

            'Stop polling the Control Zone status regsiter
            frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserControlZones.PowerSupply, "") & _
            ",1," & Format(ControlZoneDevices.ControlZoneStatusRegister, "") & ",168,2")

            'Stop polling shutter status register
            If soakCycleFrmOpen = False Then

                'Stop polling the shutter status register for the pump module
                frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserControlZones.PowerSupply, "") & _
                ",1," & Format(ControlZoneDevices.ControlZoneStatusRegister, "") & ",222,2")

                'Stop polling the shutter status register for the gas discharge module
                frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserControlZones.PowerSupply, "") & _
                ",1," & Format(ControlZoneDevices.ControlZoneStatusRegister, "") & ",182,2")

            End If

        Else
            'Stop polling the shutter status register for the frequency doubler module
            'Or the shutter status register for a nitrogen laser
            If soakCycleFrmOpen = False Then


                ' Every style except Ultra Le, including Nitrogen and SerialToCAN, takes this
                ' branch, matching the single 162,26 task that Shown adds for those styles.
                frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserControlZones.PowerSupply, "") & _
                ",1," & Format(ControlZoneDevices.ControlZoneStatusRegister, "") & ",162,26")

            End If
        End If

        If frmStart.LaserServerConnection.LaserData.ExternalModulatorFitted Then

            ' The same style test as in Shown, so that only modulator tasks that Shown could have
            ' added are removed here.
            If clsLaserSpec.byLaserStyle <> LaserStyles.SerialToCAN And clsLaserSpec.byLaserStyle <> LaserStyles.Ultra_Le_S_LP Then

                ' Loop for the number of HPFL modules present and remove the polling task(s).
                Dim bNumMods As Byte = frmStart.LaserServerConnection.LaserData.HPFLNumberOfModulators
                ' Bit k of the mask marks module k, for k from 1 to 6, and bit 0 is never tested.
                ' For example, a mask of 6 (binary 110) selects modules 1 and 2.
                For k As Integer = 1 To 6

                    'are we passing a module that is present ?
                    If (bNumMods And (1 << k)) > 0 Then

                        'Finally remove the polling task(s) if the soak and cycle diagnostics was not run.
                        frmStart.DeleteSchedulerTask("ReadDiscreteZoneParameter,3," & Convert.ToString(k) & ",1")

                        ' The modulator status task is kept while the soak and cycle dialog is
                        ' open, but the calibration mode task above is always removed.
                        If Not soakCycleFrmOpen Then

                            ' The task text must be built exactly as in Shown so that the same
                            ' task is named.
                            frmStart.DeleteSchedulerTask("ReadHPFLModulatorStatus," & Convert.ToString(k))

                        End If

                    End If

                Next

            End If

        End If

    End Sub

    'Handles the Form Load Event
    Private Sub frmAdvancedDiagnostics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Power Test is hidden for Nitrogen, SerialToCAN and Ultra Le, and shown for every other
        ' style.
        If clsLaserSpec.byLaserStyle = LaserStyles.Nitrogen Or _
           clsLaserSpec.byLaserStyle = LaserStyles.SerialToCAN Or _
           clsLaserSpec.byLaserStyle = LaserStyles.Ultra_Le_S_LP Then

            'Remove the Power Test menu button
            tslbtnPowerTest.Visible = False
        Else
            'Add the Power Test menu button
            tslbtnPowerTest.Visible = True
        End If

        ' Setup Display Depending on Run Mode
        SetUpDisplayBasedOnRunMode()

        ' Disable Current Form Toolstrip Button
        tslbtnAdvancedDiagnostics.Enabled = False

        'Set up the graph ranges on Advanced Diagnostics, External Modulator screen
        SetMonitoredGraphRanges()

        'Populate the laser range check text box entries for the main IR laser 
        'and (if fitted) the second harmonic generator
        PopulateLaserLimitGrid()

        'Setup the grid view for Shutter Operations
        SetupShutterDataGridView()

        'Populate the Shuttter Operations grid
        PopulateShutterDataGridView()

        'NOTE: BOTH THE COMMAND STATUS ROW AND THE ALARM STATUS ROW OF
        ' THE SAFETY CARD DATA GRIDS ARE *NOT* VISIBLE - SO THEY CAN NEVER BECOME
        ' VISIBLE AT ANY TIME (E.G. WHEN THE READ SAFETY CARD STATUS BUTTON
        ' IS CLICKED.

        'Populate the Safety Card data grid
        'For Fourth Generation Lasers, Safety Card 1 is used to control the shutter
        'and to check it's response.
        PopulateSafetyCardGridView(1, True)

        'Populate the External Modulator Parameters grid
        PopulateModulatorDataGridView()

        'Populate the Alarm Limits 
        PopulateAlarmLimitsDataGridView()

        ' imports into forms resx file
        WriteLanguageStringsAuto()

        labTargetPowerColour.BackColor = colTargetOutputPower

        'Change the color of the old calibration parameter. 
        labInitialCalibrationColour.BackColor = colOldCalibrationData

        'Change the color of the new calibration parameter. 
        labLastCalibrationColour.BackColor = colNewCalibrationData

        'Hide all of the Cooling controls
        DisplayCoolingControls()

        'Display the shutter Controls
        DisplayShutterControls()

        ' Display the Safety Card Controls
        DisplaySafetyCardControls()

        ' Display the modulator Controls 
        If clsLaserSpec.byLaserStyle = LaserStyles.Fusion_Type_1 Or clsLaserSpec.byLaserStyle = LaserStyles.Fusion_Type_3 Then
            ' Only one of these control sets is displayed per style. Styles not listed here get
            ' none of them.
            DisplayModulatorControls()
        ElseIf clsLaserSpec.byLaserStyle = LaserStyles.Nitrogen Then
            DisplayLaserModuleControls()
        ElseIf clsLaserSpec.byLaserStyle = LaserStyles.SerialToCAN Then
            PopulateSerialToCanDataGridView()
            DisplaySerialToCan()
        End If

        'Setup the diode on time display
        ReDim DiodeBarRectArr(intDiodeOnTimeSegmentCount)

        'Render the diode run times listview
        lvDiodeRunTimes.View = View.Details

        ' The widths of 60 set here are replaced in Shown, where the columns are resized to fit
        ' their header text.
        lvDiodeRunTimes.Columns.Add(My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_Segment, 60, HorizontalAlignment.Left)

        lvDiodeRunTimes.Columns.Add(My.Resources.FiberViewResource.rs_frmAdvancedDiagnostics_Seconds, 60, HorizontalAlignment.Left)

        'Update the Run Times Listview
        UpdateRunTimesListView()

        'Set up the laser monitor channels
        If clsLaserSpec.byLaserStyle = LaserStyles.Ultra_Le_S_LP Then

            ' Ultra Le uses only the first three monitor channels, SerialToCAN initialises none,
            ' and all other styles use all thirteen.
            InitialiseMonitorChannel1Graph()
            InitialiseMonitorChannel2Graph()
            InitialiseMonitorChannel3Graph()

        ElseIf Not clsLaserSpec.byLaserStyle = LaserStyles.SerialToCAN Then

            InitialiseMonitorChannel1Graph()
            InitialiseMonitorChannel2Graph()
            InitialiseMonitorChannel3Graph()
            InitialiseMonitorChannel4Graph()
            InitialiseMonitorChannel5Graph()
            InitialiseMonitorChannel6Graph()
            InitialiseMonitorChannel7Graph()
            InitialiseMonitorChannel8Graph()
            InitialiseMonitorChannel9Graph()
            InitialiseMonitorChannel10Graph()
            InitialiseMonitorChannel11Graph()
            InitialiseMonitorChannel12Graph()
            InitialiseMonitorChannel13Graph()

        End If

        ' Start updating display 
        tmrUpdateDisplay.Enabled = True

        'Start the run time status timers
        If clsLaserSpec.booRunTimersSupported Then
            'Read the run timer status
            'Customisation sends a different task name for 10 series lasers
            frmStart.ReadRunTimerStatus()

            'Start 30 second timer
            tmrThirtySeconds.Enabled = True

        End If

        'Bring the fan speed button to the front
        btnManualFanSpeedSet.BringToFront()

        If clsLaserSpec.byLaserStyle = LaserStyles.Ultra_Le_S_LP Then
            ' The Nodes indexer returns Nothing for a missing key, so both node keys must exist in
            ' the tree or this line throws.
            trvAdvancedDiagnostics.SelectedNode = trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1LaserCooling")
        Else
            'Select the Laser Limits node when the form loads
            trvAdvancedDiagnostics.SelectedNode = trvAdvancedDiagnostics.Nodes("tv1Laser").Nodes("tv1LaserLimits")
        End If

        'Expand all nodes in the treeview
        trvAdvancedDiagnostics.ExpandAll()

    End Sub

    ''' <summary>
    ''' Starts the status polling tasks when the form is visible. When it is shown hidden, the same
    ''' tasks are removed instead, repeating the teardown done in FormClosing.
    ''' </summary>
    Private Sub frmAdvancedDiagnostics_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Runs here rather than in Load, after the columns have been added there.
        lvDiodeRunTimes.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

        'The Form shown event is a better alternative to activated
        'because it only occurs when the form is first opened and
        'not every other time the form is brought to the front.

        If Me.Visible Then

            'Cursor values MUST be READ back in order to update their displays on the advanced diagnostics form

            ' Ultra Le

            If clsLaserSpec.byLaserStyle = LaserStyles.Ultra_Le_S_LP Then

                'This must be done when the form is showing in order to get the correct labels in place for the
                'Second Generation Control Boards
                frmStart.AddSchedulerTask("MemoryRead," & Format(LaserControlZones.PowerSupply, "") & _
                ",1," & Format(ControlZoneDevices.ControlZoneStatusRegister, "") & ",168,2")

                'Add tasks to poll the shutter status registers (for Ultra Le's with two SHGs and two shutters)
                frmStart.AddSchedulerTask("MemoryRead," & Format(LaserControlZones.PowerSupply, "") & _
                ",1," & Format(ControlZoneDevices.ControlZoneStatusRegister, "") & ",222,2")

                ' These three tasks must match the three removed in FormClosing on Ultra Le, or
                ' they keep polling after the form closes.
                frmStart.AddSchedulerTask("MemoryRead," & Format(LaserControlZones.PowerSupply, "") & _
                ",1," & Format(ControlZoneDevices.ControlZoneStatusRegister, "") & ",182,2")

            Else

                'Add a task to read the shutter status
                'We want to display the status of the shutter in the status bar
                '|tbyZone|tbyControlZoneDevice|byRegisterAddress|no of registers to read|
                frmStart.AddSchedulerTask("MemoryRead," & Format(LaserControlZones.PowerSupply, "") & _
                ",1," & Format(ControlZoneDevices.ControlZoneStatusRegister, "") & ",162,26")

            End If

            ' Modulator tasks are added only for styles other than SerialToCAN and Ultra Le, the
            ' same test that FormClosing uses to remove them.
            If frmStart.LaserServerConnection.LaserData.ExternalModulatorFitted Then

                If clsLaserSpec.byLaserStyle <> LaserStyles.SerialToCAN And clsLaserSpec.byLaserStyle <> LaserStyles.Ultra_Le_S_LP Then
                    ' Loop for the number of HPFL modules present and add the polling task(s).
                    Dim bNumMods As Byte = frmStart.LaserServerConnection.LaserData.HPFLNumberOfModulators
                    ' Bit i of the mask marks module i, for i from 1 to 6. A mask of 6 adds tasks
                    ' for modules 1 and 2 only.
                    For i As Integer = 1 To 6

                        'are we passing a module that is present ?
                        If (bNumMods And (1 << i)) > 0 Then

                            'Force the update of the Status Monitor by reading the ModStat register
                            frmStart.AddSchedulerTask("ReadHPFLModulatorStatus," & Convert.ToString(i))

                            'Poll the calibration mode register
                            frmStart.AddSchedulerTask("ReadDiscreteZoneParameter,3," & Convert.ToString(i) & ",1")

                        End If

                    Next

                End If

            End If

        Else

            'The form is being populated when it is hidden, obtain the value of soakCycleFrmOpen for later use

            'Is the Soak Cycle Dialogue open?
            If Application.OpenForms.OfType(Of FrmSoakAndCycle).Any Then soakCycleFrmOpen = True

            ' This block repeats the FormClosing teardown so that a hidden form leaves no polling
            ' behind. Any change there must be made here too.
            If clsLaserSpec.booFanCoolingSupported And clsLaserSpec.booFanFitted Then

                If clsLaserSpec.byLaserStyle <> LaserStyles.SerialToCAN Then
                    'Stop polling the fan status
                    frmStart.ExecuteSingleCommunicationsTask("TestFanSpeed,0")
                End If

            End If

            If clsLaserSpec.byLaserStyle = LaserStyles.Ultra_Le_S_LP Then

                'Stop polling the Control Zone status regsiter
                frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserControlZones.PowerSupply, "") & _
                ",1," & Format(ControlZoneDevices.ControlZoneStatusRegister, "") & ",168,2")

                'Stop polling shutter status register
                If soakCycleFrmOpen = False Then

                    'Stop polling the shutter status register for the pump module
                    frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserControlZones.PowerSupply, "") & _
                    ",1," & Format(ControlZoneDevices.ControlZoneStatusRegister, "") & ",222,2")

                    'Stop polling the shutter status register for the gas discharge module
                    frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserControlZones.PowerSupply, "") & _
                    ",1," & Format(ControlZoneDevices.ControlZoneStatusRegister, "") & ",182,2")

                End If

            Else
                'Stop polling the shutter status register
                If soakCycleFrmOpen = False Then

                    frmStart.DeleteSchedulerTask("MemoryRead," & Format(LaserControlZones.PowerSupply, "") & _
                    ",1," & Format(ControlZoneDevices.ControlZoneStatusRegister, "") & ",162,26")

                End If
            End If

            If frmStart.LaserServerConnection.LaserData.ExternalModulatorFitted Then

                ' The same style test as when the tasks are added.
                If clsLaserSpec.byLaserStyle <> LaserStyles.SerialToCAN And clsLaserSpec.byLaserStyle <> LaserStyles.Ultra_Le_S_LP Then

                    ' Loop for the number of HPFL modules present and remove the polling task(s).
                    Dim bNumMods As Byte = frmStart.LaserServerConnection.LaserData.HPFLNumberOfModulators
                    For k As Integer = 1 To 6

                        'are we passing a module that is present ?
                        If (bNumMods And (1 << k)) > 0 Then

                            frmStart.DeleteSchedulerTask("ReadDiscreteZoneParameter,3," & Convert.ToString(k) & ",1")

                            If Not soakCycleFrmOpen Then

                                ' The task text must match the text used in AddSchedulerTask so
                                ' that the same task is removed.
                                frmStart.DeleteSchedulerTask("ReadHPFLModulatorStatus," & Convert.ToString(k))

                            End If

                        End If

                    Next

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Sets up the six named columns of the shutter status grid. It must run before
    ''' PopulateShutterDataGridView, which writes into those columns.
    ''' </summary>
    Private Sub SetupShutterDataGridView()

        ' The column count must be set before Columns(0) to Columns(5) are named below, or those
        ' indexes do not exist.
        Me.dataGridViewShuttStatus.ColumnCount = 6

        With Me.dataGridViewShuttStatus.ColumnHeadersDefaultCellStyle
            .BackColor = Color.Navy
            .ForeColor = Color.White
            .Font = New Font(Me.dataGridViewShuttStatus.Font, FontStyle.Bold)
        End With

        'dataGridViewShuttStatus
        With Me.dataGridViewShuttStatus
            .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.[Single]
            .CellBorderStyle = DataGridViewCellBorderStyle.[Single]
            .GridColor = Color.Black
            .RowHeadersVisible = False

            .Columns(0).Name = My.Resources.FiberViewResource.rs_Shutter
            .Columns(1).Name = My.Resources.FiberViewResource.rs_Shutter_Responded
            .Columns(2).Name = My.Resources.FiberViewResource.rs_Shutter_Enabled
            .Columns(3).Name = My.Resources.FiberViewResource.rs_Shutter_Remote
            .Columns(4).Name = My.Resources.FiberViewResource.rs_Shutter_Open
            .Columns(5).Name = My.Resources.FiberViewResource.rs_Shutter_Operations

            .MultiSelect = False
            .Dock = DockStyle.None
        End With

    End Sub

    ''' <summary>
    ''' Fills the shutter status grid with four rows, numbered 1 to 4 in column 0, with every other
    ''' cell holding a single space. It also adds nine blank rows to the advanced diagnostics
    ''' shutter grid.
    ''' </summary>
    Private Sub PopulateShutterDataGridView()

        'In order to create the correct number of rows, a dummy string must be added
        'This dummy string will not be written to the grid.

        'Create 9 rows at the start.
        For i As Integer = 0 To 8
            Me.dataGridVwShutterAdvDiagnostics.Rows.Add("")
        Next

        ' Clears the first cell of the nine rows added above.
        Me.dataGridVwShutterAdvDiagnostics.Item(0, 0).Value = ""

        'Define a string array
        Dim rowData As String() = {"", "", "", "", "", ""}
        'Populate the Shutter Status data grid
        For i As Integer = 0 To 3

            ' rowData is reused, so each row carries the values of the earlier passes. Row 2 is
            ' added as "0","1","2","","","". The loop below then overwrites those values.
            rowData(i) = i.ToString

            Me.dataGridViewShuttStatus.Rows.Add(rowData)

            ' Uses i as the row index, so the grid must have no rows before this loop. Column 0
            ' holds the 1-based shutter number, 1 to 4.
            Me.dataGridViewShuttStatus.Item(0, i).Value = i + 1

        Next

        ' Counts the cell position within each row so that column 0 can be skipped.
        Dim nextColumn As Integer

        For Each row As DataGridViewRow In dataGridViewShuttStatus.Rows

            nextColumn = 0

            For Each cell As DataGridViewCell In row.Cells

                ' Every cell except the shutter number in column 0 is set to a single space,
                ' replacing the values carried over from rowData.
                If nextColumn <> 0 Then cell.Value = " "

                nextColumn += 1

            Next

        Next

    End Sub

End Class
