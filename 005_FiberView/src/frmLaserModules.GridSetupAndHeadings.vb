Option Explicit On
Option Infer On

Imports System.ComponentModel
Imports Microsoft.VisualBasic.FileIO
Imports System.Runtime.InteropServices
Imports FLCONST2.LaserConstants
Imports FLCONST2.PassCodes
Imports PRIRIVIK
Imports VHPConfigurations = FLCONST2.LaserConstants.VHPConfiguration

Partial Public Class frmLaserModules
    Inherits System.Windows.Forms.Form

    Dim dgDetailsEnableRow As Integer = 0
    Dim dgDetailsTempCompRow As Integer = 0
    Dim dgConfigTempCompRow As Integer = 0
    Dim dgStatusBiasRow As Integer = 0
    Dim lmConfiguredBitArray As New BitArray(9)
    Dim lmConfiguredlist As New ArrayList()

    Private ReadOnly imgDownArrow As Image = My.Resources.down_15
    Private ReadOnly imgUpArrow As Image = My.Resources.up_15


    '// This contains all of the strings that will form the heading of Laser Module Details screen...
    Private ReadOnly detailsArr As String() =
        {My.Resources.FiberViewResource.rs_Version,
         My.Resources.FiberViewResource.rs_SerialNumber,
         My.Resources.FiberViewResource.rs_AccessLevel,
         My.Resources.FiberViewResource.rs_OnTime,
         My.Resources.FiberViewResource.rs_EmitTime,
         My.Resources.FiberViewResource.rs_ModuleState,
         My.Resources.FiberViewResource.rs_TempComp}

    '// This contains all of the strings that will form the heading of Laser Module Status screen...
    Private ReadOnly statusArr As String() =
        {My.Resources.FiberViewResource.rs_Status,
         My.Resources.FiberViewResource.rs_Emitting,
         My.Resources.FiberViewResource.rs_ReadyToEmit,
         My.Resources.FiberViewResource.rs_AlarmStatePresent,
         My.Resources.FiberViewResource.rs_WarningStatePresent,
         My.Resources.FiberViewResource.rs_ModulationLineActive,
         My.Resources.FiberViewResource.rs_SetPointSource,
         "SW " & My.Resources.FiberViewResource.rs_Enable,
         My.Resources.FiberViewResource.rs_LowPowerMode,
         My.Resources.FiberViewResource.rs_DewPoint,
         My.Resources.FiberViewResource.rs_BiasLevel}

    '// This contains all of the strings that will form the heading of Laser Module Analogue screen...
    Private ReadOnly analogueArr As String() =
        {My.Resources.FiberViewResource.rs_BDOVoltage,
         My.Resources.FiberViewResource.rs_ExternalSetpoint,
         My.Resources.FiberViewResource.rs_OutputPowerMonitor,
         My.Resources.FiberViewResource.rs_BackReflectedPowerMonitor,
         My.Resources.FiberViewResource.rs_Optics1Temp,
         My.Resources.FiberViewResource.rs_Optics2Temp,
         My.Resources.FiberViewResource.rs_PumpsTemp,
         My.Resources.FiberViewResource.rs_InletWaterTemp,
         My.Resources.FiberViewResource.rs_AmbientTemp,
         My.Resources.FiberViewResource.rs_Humidity,
         My.Resources.FiberViewResource.rs_DewPoint,
         My.Resources.FiberViewResource.rs_FanSpeed,
         My.Resources.FiberViewResource.rs_FanPWMValue}

    '// This contains all of the strings that will form the heading of Laser Module Digital screen...
    Private ReadOnly digitalArr As String() =
        {My.Resources.FiberViewResource.rs_PLCPortIn & ": " & My.Resources.FiberViewResource.rs_Modulation,
         My.Resources.FiberViewResource.rs_PLCPortIn & ": " & My.Resources.FiberViewResource.rs_Enable,
         My.Resources.FiberViewResource.rs_PLCPortIn & ": " & My.Resources.FiberViewResource.rs_ClearAlarm,
         My.Resources.FiberViewResource.rs_PLCPortIn & ": " & My.Resources.FiberViewResource.rs_Spare1,
         My.Resources.FiberViewResource.rs_PLCPortIn & ": " & My.Resources.FiberViewResource.rs_Spare2,
         My.Resources.FiberViewResource.rs_PLCPortIn & ": " & My.Resources.FiberViewResource.rs_LowPowerMode,
         My.Resources.FiberViewResource.rs_uCGPIOIn & ": " & My.Resources.FiberViewResource.rs_AuxPowerGood,
         My.Resources.FiberViewResource.rs_uCGPIOIn & ": " & My.Resources.FiberViewResource.rs_DriverPowerAbsent,
         My.Resources.FiberViewResource.rs_uCGPIOIn & ": " & My.Resources.FiberViewResource.rs_SnapSwitch,
         My.Resources.FiberViewResource.rs_uCGPIOIn & ": " & My.Resources.FiberViewResource.rs_InternalBDOMonitoringEnabled,
         My.Resources.FiberViewResource.rs_uCGPIOIn & ": " & My.Resources.FiberViewResource.rs_HighSideDriversOK,
         My.Resources.FiberViewResource.rs_uCGPIOIn & ": " & My.Resources.FiberViewResource.rs_AddressSwitch,
         My.Resources.FiberViewResource.rs_uCGPIOIn & ": " & My.Resources.FiberViewResource.rs_TestMode,
         My.Resources.FiberViewResource.rs_uCGPIOIn & ": " & My.Resources.FiberViewResource.rs_PDOF1LightLevelAboveThreshold,
         My.Resources.FiberViewResource.rs_uCGPIOIn & ": " & My.Resources.FiberViewResource.rs_PDOF2LightLevelAboveThreshold,
         My.Resources.FiberViewResource.rs_uCGPIOIn & ": " & My.Resources.FiberViewResource.rs_PDOFsDifferent,
         My.Resources.FiberViewResource.rs_uCGPIOIn & ": " & My.Resources.FiberViewResource.rs_BoardRevison,
         My.Resources.FiberViewResource.rs_uCGPIOIn & ": " & My.Resources.FiberViewResource.rs_FanMonitor,
         My.Resources.FiberViewResource.rs_uCGPIOIn & ": " & My.Resources.FiberViewResource.rs_PilotLaserRequested,
         My.Resources.FiberViewResource.rs_uCGPIOIn & ": " & My.Resources.FiberViewResource.rs_NegativeDriverSupplyOff,
         My.Resources.FiberViewResource.rs_uCGPIOOut & ": " & My.Resources.FiberViewResource.rs_Spare1,
         My.Resources.FiberViewResource.rs_uCGPIOOut & ": " & My.Resources.FiberViewResource.rs_Spare2,
         My.Resources.FiberViewResource.rs_uCGPIOOut & ": " & My.Resources.FiberViewResource.rs_EnableDriversPos,
         My.Resources.FiberViewResource.rs_uCGPIOOut & ": " & My.Resources.FiberViewResource.rs_EnableDriversNeg,
         My.Resources.FiberViewResource.rs_uCGPIOOut & ": " & My.Resources.FiberViewResource.rs_InternalExternalSetpointSelect,
         My.Resources.FiberViewResource.rs_uCGPIOOut & ": " & My.Resources.FiberViewResource.rs_MicrocontrollerEnable,
         My.Resources.FiberViewResource.rs_uCGPIOOut & ": " & My.Resources.FiberViewResource.rs_HighPowerEnable,
         My.Resources.FiberViewResource.rs_uCGPIOOut & ": " & My.Resources.FiberViewResource.rs_GreenLedRunning,
         My.Resources.FiberViewResource.rs_uCGPIOOut & ": " & My.Resources.FiberViewResource.rs_RedLedAlmWar,
         My.Resources.FiberViewResource.rs_uCGPIOOut & ": " & My.Resources.FiberViewResource.rs_AmberLedEmission
        }

    '// This contains all of the strings that will form the heading of Laser Module Limits screen...
    Private ReadOnly limitsArr As String() =
        {My.Resources.FiberViewResource.rs_Optics1Temperature & " " & My.Resources.FiberViewResource.rs_AlarmLimits,
         My.Resources.FiberViewResource.rs_Optics1Temperature & " " & My.Resources.FiberViewResource.rs_WarningLimits,
         My.Resources.FiberViewResource.rs_Optics2Temperature & " " & My.Resources.FiberViewResource.rs_AlarmLimits,
         My.Resources.FiberViewResource.rs_Optics2Temperature & " " & My.Resources.FiberViewResource.rs_WarningLimits,
         My.Resources.FiberViewResource.rs_PumpsTemperature & " " & My.Resources.FiberViewResource.rs_AlarmLimits,
         My.Resources.FiberViewResource.rs_PumpsTemperature & " " & My.Resources.FiberViewResource.rs_WarningLimits,
         My.Resources.FiberViewResource.rs_InletWaterTemperatureHigh & " " & My.Resources.FiberViewResource.rs_AlarmLimits,
         My.Resources.FiberViewResource.rs_InletWaterTemperatureHigh & " " & My.Resources.FiberViewResource.rs_WarningLimits,
         My.Resources.FiberViewResource.rs_InletWaterTemperatureLow & " " & My.Resources.FiberViewResource.rs_AlarmLimits,
         My.Resources.FiberViewResource.rs_InletWaterTemperatureLow & " " & My.Resources.FiberViewResource.rs_WarningLimits,
         My.Resources.FiberViewResource.rs_AmbientTemperatureHigh & " " & My.Resources.FiberViewResource.rs_AlarmLimits,
         My.Resources.FiberViewResource.rs_AmbientTemperatureHigh & " " & My.Resources.FiberViewResource.rs_WarningLimits,
         My.Resources.FiberViewResource.rs_AmbientTemperatureLow & " " & My.Resources.FiberViewResource.rs_AlarmLimits,
         My.Resources.FiberViewResource.rs_AmbientTemperatureLow & " " & My.Resources.FiberViewResource.rs_WarningLimits,
         My.Resources.FiberViewResource.rs_DewPoint & " " & My.Resources.FiberViewResource.rs_AlarmLimits,
         My.Resources.FiberViewResource.rs_DewPoint & " " & My.Resources.FiberViewResource.rs_WarningLimits
        }

    '// This contains all of the strings that will form the heading of Laser Module Configuration screen...
    Private ReadOnly configurationArr As String() =
        {My.Resources.FiberViewResource.rs_ModuleState,
         My.Resources.FiberViewResource.rs_TempComp,
         My.Resources.FiberViewResource.rs_BiasLevel & " (%)"}

    '// This contains all of the strings that will form the heading of Laser Module Map screen...
    Private ReadOnly moduleMapArr As String() =
        {My.Resources.FiberViewResource.rs_Module & " " & My.Resources.FiberViewResource.rs_Configuration}

    '// This contains all of the test mode return code strings for the Configuration screen...
    Private ReadOnly testArr As String() =
        {My.Resources.FiberViewResource.rs_TestModeDisabled,
         My.Resources.FiberViewResource.rs_TempSensorFault,
         My.Resources.FiberViewResource.rs_TestModeDisabled}
    Private modZone As String = Format(LaserControlZones.Modules, "")
    Private moduleDictionary As New Dictionary(Of DataGridView, String)
    Private readConfiguration As Boolean = False
    Private dgConfigurationChanging As Boolean = False
    Private dgModuleConfigChanging As Boolean = False
    Private rtModId As Integer = 1
    Private rtLmIndex As Integer = 0
    Private stModId As Integer = 1
    Private stLmIndex As Integer = 0
    Private ReadConfig As Boolean = False
    ''' <summary>
    ''' modAdd has indices 0 to 31, covering the largest module map of 31 columns.
    ''' </summary>
    Private modAdd(31) As String
    Private TempCompConfigChecked As Boolean = False
    Private numKeys As New List(Of Keys)
    Private othKeys As New List(Of Keys)


    Public Sub New()
        InitializeComponent()

        '// Initialise menu....
        InitialiseMenu()

        '// Populate a list of allowed values...
        populateNumericKeyList()
        populateOtherKeyList()

        '// Because the Networked system has this form instantiated on start-up, this next line will fail for a networked system (exception caught in LaserCommand class).
        data = frmStart.LaserServerConnection.LaserData

        '//Any code affecting the controls in the opening form constructor must allow for the fact that the
        '//Form Load event has not yet fired. If something needs to be done to the form immediately, but requires 
        '//the Form.Load code to run first, put the correcting code in the Shown event.
        SetLanguageStrings()

        ' This replaces the nine-bit array created at declaration with the one held by the laser
        ' server data.
        lmConfiguredBitArray = frmStart.LaserServerConnection.LaserData.lmBitArray

        '// Set cursor to Wait icon whilst loading form...
        Cursor = Cursors.WaitCursor

        '//Populate datagrid headings based on arrays...
        PopulateDatagridsHeadings()

        ' The columns are added per grid registered in moduleDictionary, which
        ' PopulateDatagridsHeadings fills. Run in the other order, no module columns are created.
        InitialiseDgColumns()
        ' Fixed row indices are used here, so this must follow the heading rows being added.
        SpecialConfiguration()

        '// Show grids at start-up, based on previous configuration...
        ShowGridsAtStart(dgDetails, btnDetails)
        ' Only these five grids are shown here. Configuration and the module map are left as they
        ' are.
        ShowGridsAtStart(dgStatus, btnStatus)
        ShowGridsAtStart(dgAnalogue, btnAnalogue)
        ShowGridsAtStart(dgDigital, btnDigital)
        ShowGridsAtStart(dgLimits, btnLimits)

        '//Create lookup for can addresses
        CreateCanAddLookup()

        '//Get the horizontal scrollbar height...
        scrHeight = SystemInformation.HorizontalScrollBarHeight


    End Sub


    Private Sub ShowGridsAtStart(ByVal dg As DataGridView, ByVal btn As Button)
        ' Columns are sized to their content before SizeDGV so the grid size is based on the final
        ' column widths.
        dg.AutoResizeColumns()
        SizeDGV(dg)
        dg.Visible = True
        ' The up arrow image and the "DOWN" tag are set together and mark a grid that is shown at
        ' start-up.
        btn.Image = imgUpArrow
        btn.Tag = "DOWN"
    End Sub


    '--- Initialises menu ---
    Private Sub InitialiseMenu()
        MenuStrip1.Items.AddRange(New ToolStripItem() {tsConfigureModuleView, tsConfigureFeatureView, tsResetEngineeringAlarms, tsDock, tsRefresh})
    End Sub


    '--- Sets language strings for buttons and menu ---
    Private Sub SetLanguageStrings()
        tsResetEngineeringAlarms.Text = My.Resources.FiberViewResource.rs_ResetEngineeringAlarms   '// Reset Alarms

        ' The dock item starts labelled Undock.
        tsDock.Text = My.Resources.FiberViewResource.rs_Undock    '// Undock

        '//Set tag name for use in ChangeMainViewPanelDisplay...
        Tag = My.Resources.FiberViewResource.rs_frmSoftwareVersions_LaserModules

        '//Set button text according to chosen language....
        btnDetails.Text = My.Resources.FiberViewResource.rs_LaserModuleDetails
        btnStatus.Text = My.Resources.FiberViewResource.rs_Status
        btnAnalogue.Text = My.Resources.FiberViewResource.rs_Analogue
        btnDigital.Text = My.Resources.FiberViewResource.rs_Digital
        btnLimits.Text = My.Resources.FiberViewResource.rs_Limits
        btnConfiguration.Text = My.Resources.FiberViewResource.rs_Configuration

    End Sub


    Private Sub frmLaserModules_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Which path closed the form is detected by searching the current stack trace for a method
        ' name. Renaming ChangeMainViewPanelDisplay or frmMain_FormClosing silently routes those
        ' closes to the later branches.
        If Environment.StackTrace.Contains("ChangeMainViewPanelDisplay") Then
            e.Cancel = True
            ' An undocked (sizable) window is left on screen. The close is only cancelled, and the
            ' border and visibility are kept.
            If Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable Then
                Exit Sub
            End If
            Me.FormBorderStyle = FormBorderStyle.None
            '//We need to hide the form in this situation, so it doesn't show until it loads correctly...
            Me.Hide()
        ElseIf Environment.StackTrace.Contains("frmMain_FormClosing") Then
            StopAllTimers()
        ElseIf e.CloseReason = CloseReason.UserClosing Then
            ' The user's close button never destroys the form. If this is the required main view
            ' it is docked back through the Dock menu item; otherwise it is hidden borderless.
            e.Cancel = True
            If eRequiredForm = eDisplayForms.LaserModules Then
                tsDock.PerformClick()
            Else
                Me.FormBorderStyle = FormBorderStyle.None
                '//We need to hide the form in this situation, so it doesn't show until it loads correctly...
                Me.Hide()
            End If
        Else
            ' Any other close reason lets the close proceed after stopping every refresh timer.
            StopAllTimers()
        End If
    End Sub


    Private Sub StopAllTimers()
        Me.tmrGetLaserData.Stop()
        Me.tmrModuleConfig.Stop()
        Me.tmrReadDataStore.Stop()
        Me.tmrConfigRead.Stop()
        Me.tmrReadSingleModuleConfig.Stop()
    End Sub


    Private Sub InitialiseDgColumns()
        '//Populate Datagridview for Laser Details
        '//Add columns according to how many laser modules we have...

        Dim intCountLasers As Integer = CInt(data.lmCount)
        Dim x As Integer

        ' One column per module is added to every registered grid except the module map. Column
        ' names run "1" to lmCount. Because the hide checkbox column is already at index 0, module
        ' x lands at column index x. With a module count of 0 no module columns are added.
        For x = 1 To intCountLasers
            Dim strheaderText As String
            strheaderText = Format(x, "")
            ' lmConfiguredlist receives the module numbers 1 to lmCount in order.
            lmConfiguredlist.Add(x)
            For Each de As KeyValuePair(Of DataGridView, String) In moduleDictionary
                If de.Key.Name.ToString <> "dgModuleMap" Then
                    de.Key.Columns.Add(strheaderText, strheaderText)
                    de.Key.Columns(strheaderText).SortMode = DataGridViewColumnSortMode.NotSortable

                    ' The Configuration grid is the only one whose module cells stay editable.
                    If de.Key.Name.ToString <> "dgConfiguration" Then
                        de.Key.Columns(strheaderText).ReadOnly = True
                    End If
                End If
            Next

        Next

        '// Populate the Module Map columns from here as it's not readable
        '// from the log file.
        If clsLaserSpec.vhpConfiguration = VHPConfigurations.NormalConfig Then
            ' The module map gets 15 columns in the normal configuration and 31 otherwise. It does
            ' not depend on lmCount.
            For x = 1 To 15
                Dim strheaderText As String
                strheaderText = Format(x, "")
                dgModuleMap.Columns.Add(strheaderText, strheaderText)
                dgModuleMap.Columns(strheaderText).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        Else
            For x = 1 To 31
                Dim strheaderText As String
                strheaderText = Format(x, "")
                dgModuleMap.Columns.Add(strheaderText, strheaderText)
                dgModuleMap.Columns(strheaderText).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End If

    End Sub


    Private Sub PopulateCheckBoxColumn(ByVal dg As DataGridView)
        '//Create a checkbox column that allows the user to hide rows...
        Dim checkBoxColumn As New DataGridViewCheckBoxColumn()
        ' The checkbox column must be the first column added. Elsewhere Cells(0) of each row is
        ' read and written as that row's hide flag.
        dg.Columns.Add(CType(checkBoxColumn, DataGridViewColumn))
        dg.Columns(0).HeaderText = My.Resources.FiberViewResource.rs_Hide
        dg.Columns(0).Visible = False
        dg.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        dg.Columns(0).ReadOnly = False
        dg.AutoResizeColumnHeadersHeight()
    End Sub


    ''' <summary>
    ''' Clearing columns also removes the hide checkbox column, and the rows are cleared too.
    ''' PopulateDatagridHeadings has to run again before InitialiseDgColumns to rebuild a usable
    ''' grid. The moduleDictionary entries are kept.
    ''' </summary>
    Private Sub ClearDgColumns()
        For Each de As KeyValuePair(Of DataGridView, String) In moduleDictionary
            de.Key.Columns.Clear()
            de.Key.Rows.Clear()
        Next
    End Sub


    Private Sub PopulateDatagridsHeadings()

        PopulateDatagridHeadings(dgDetails, detailsArr, "lmDetailsRowHide")
        PopulateDatagridHeadings(dgStatus, statusArr, "lmStatusRowHide")
        PopulateDatagridHeadings(dgAnalogue, analogueArr, "lmAnalogueRowHide")
        PopulateDatagridHeadings(dgDigital, digitalArr, "lmDigitalRowHide")
        PopulateDatagridHeadings(dgLimits, limitsArr, "lmLimitsRowHide")
        PopulateDatagridHeadings(dgConfiguration, configurationArr, "lmConfigurationRowHide")
        PopulateDatagridHeadings(dgModuleMap, moduleMapArr, "lmModuleMap")

    End Sub


    Public Shared Sub SetDoubleBuffered(ByVal control As Control)
        ' DoubleBuffered is a protected property of Control, so it can only be set from outside
        ' through reflection with the NonPublic and Instance flags. Double buffering reduces
        ' flicker when the grids are redrawn on each refresh.
        Dim DoubleBuffered As Reflection.PropertyInfo = GetType(Control).GetProperty("DoubleBuffered", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        DoubleBuffered.SetValue(control, True, Nothing)
    End Sub


    Private Sub PopulateDatagridHeadings(ByVal dg As DataGridView, ByVal headingArr As String(), ByVal configFile As String)
        '// Populate header of dg
        If Not moduleDictionary.ContainsKey(dg) Then
            ' Each grid is registered once with the settings name that holds its hidden rows. A
            ' repeated call keeps the first name.
            moduleDictionary.Add(dg, configFile)
        End If

        SetDoubleBuffered(dg)

        dg.AllowUserToAddRows = False
        dg.AllowUserToDeleteRows = False
        dg.ColumnHeadersVisible = True
        dg.RowHeadersVisible = True
        ' Only a horizontal scrollbar is allowed. The grid height has to be large enough to show
        ' every visible row.
        dg.ScrollBars = ScrollBars.Horizontal
        ' Columns and rows size themselves to all cells, so long localized headings widen the grid
        ' rather than being cut off.
        dg.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        dg.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        dg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dg.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        dg.GridColor = Color.LightGray
        dg.CellBorderStyle = DataGridViewCellBorderStyle.Single

        PopulateCheckBoxColumn(dg)

        '//Populate the left-hand column with list of items
        Dim i As Integer
        ' Row i matches headingArr(i). The heading arrays' order therefore fixes every row index
        ' used elsewhere, such as in SpecialConfiguration and the saved hide settings.
        For i = 0 To headingArr.Length - 1
            dg.Rows.Add()
            dg.Rows(i).HeaderCell.Value = headingArr(i)


            ' A row starts hidden, with its hide box ticked, when the grid's saved setting
            ' contains the row index as text, e.g. "3" for the fourth heading.
            If Array.IndexOf(System.Text.RegularExpressions.Regex.Split(CStr(My.Settings(moduleDictionary(dg))), "\D+"), Format(i, "")) >= 0 Then
                dg.Rows(i).Visible = False
                dg.Rows(i).Cells(0).Value = True
            End If
        Next

        dg.TopLeftHeaderCell.Value = My.Resources.FiberViewResource.rs_ModuleID
        dg.TopLeftHeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

    End Sub


    '// Check for VHP configurations....
    Private Sub SpecialConfiguration()
        If clsLaserSpec.vhpConfiguration <> VHPConfigurations.NormalConfig Then
            ' Row 5 is the PLC port low power mode input in digitalArr. It is hidden and marked
            ' hidden for non-normal configurations.
            dgDigital.Rows(5).Visible = False
            dgDigital.Rows(5).Cells(0).Value = True

            '// Shifted Harmonic and Super-shift Harmonic have no Fan Monitoring....
            dgAnalogue.Rows(11).Visible = False
            dgAnalogue.Rows(12).Visible = False

        Else
            ' Row 7 is the "SW Enable" entry in statusArr, shown only for non-normal
            ' configurations.
            dgStatus.Rows(7).Visible = False
            dgStatus.Rows(7).Cells(0).Value = True
        End If


    End Sub


    Private Sub SetTempCompConfig(ByVal row As Integer)

        '// SW LPs have Temp Comp, HW LPs have Power Comp...
        Dim strVersion() As String = Microsoft.VisualBasic.Split(data.MELRADEX_SwVersion(rtModId), ".")

        '// Check the version is fine before attempting to read..
        If strVersion.Length = 3 Then
            ' The third dot-separated part of the module's software version selects the label. For
            ' example "1.1.150" gives 150, in 101 to 199, so a water-cooled laser shows Power
            ' Comp. A version without exactly three parts changes nothing and leaves
            ' TempCompConfigChecked False. A non-numeric third part makes Convert.ToInt32 throw.
            If Convert.ToInt32(strVersion(2)) >= 101 And Convert.ToInt32(strVersion(2)) <= 199 Then
                '// LP is Water-cooled....SW Version 1.1.101 to 1.1.199
                If clsLaserSpec.booWaterCooled Then
                    dgDetails.Rows(row).HeaderCell.Value = My.Resources.FiberViewResource.rs_PowerComp
                End If
            Else
                '// LP is Water-cooled....SW Version 1.1.99
                If clsLaserSpec.booWaterCooled Then
                    ' Water-cooled lasers outside the 101 to 199 range hide the compensation row
                    ' in both the Details and Configuration grids.
                    dgDetails.Rows(dgDetailsTempCompRow).Visible = False
                    dgConfiguration.Rows(dgConfigTempCompRow).Visible = False
                Else
                    dgDetails.Rows(row).HeaderCell.Value = My.Resources.FiberViewResource.rs_TempComp
                End If
            End If
            ' Set only after a version with three parts has been examined.
            TempCompConfigChecked = True
        End If

    End Sub


    '------------------------------------------------------------------------------------------
    ' Purpose:   Updates all grids with values from Data Store
    '------------------------------------------------------------------------------------------
    Private Sub UpdateGrids()

        Call UpdateDgDetails()

        Call UpdateDgStatus()

        Call UpdateDgAnalogue()

        Call UpdateDgDigital()

        Call UpdateDgLimits()

        Call UpdateDgConfiguration()

    End Sub


End Class
