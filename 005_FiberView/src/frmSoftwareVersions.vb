' Shows a table of version information for the application, its support DLLs, the laser
' controller's embedded devices and hardware, and any modulator, laser-module and safety-card
' units fitted. Load reads the presence bitmasks, builds the fixed rows plus one pair of rows per
' fitted unit, then starts a timer. On its first ticks the timer walks intRowUpdateCounter through
' ListViewRowLocations, reading DLL file versions and sending version-read commands through
' frmStart. Later ticks copy the cached results from modLaserDefs and the laser data into list
' rows by fixed index, so those indices must match the order in which InitialiseListView adds
' rows. Toolbar buttons either request a form switch through shared globals or print or save the
' table.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.IO                      '(File Access)
Imports System.Runtime.InteropServices 'For DLL calls
Imports FLCONST2

''' <summary>
''' Besides the controls, the form's own state is the timer step counter, the presence bitmasks read
''' at Load, and the row bookkeeping the timer uses to find the dynamic rows.
''' </summary>
Public Class frmSoftwareVersions

    'Brand the strings
    Dim BrandString As New FiberViewClassLib.clsBrandingStrings

    ''' <summary>
    ''' Values 0 to 15 match the fixed list rows built by InitialiseListView (row 0 main
    ''' application, 2 to 6 DLLs, 8 to 12 embedded devices, 14 controller hardware, with blank rows
    ''' between). The timer uses the same values as its step numbers, and LastElement (18) marks the
    ''' end of the scheduling steps.
    ''' </summary>
    Private Enum ListViewRowLocations As Integer
        FiberView
        Separator1
        Server
        CommsController
        CommsPacketManager
        Constants
        Simulation
        Separator3
        DSPSoftware
        FPGASoftware
        IntlkPLD1Software
        IntlkPLD2Software
        DecodePLDSoftware
        Separator4
        LaserControlHardware
        Separator5
        ExtModule
        SafetyCard
        LastElement
    End Enum

    ''' <summary>
    ''' The current timer step. It starts at FiberView (0) and is advanced once per tick until it
    ''' reaches LastElement, then is reset to 0 when the timer stops itself.
    ''' </summary>
    Private intRowUpdateCounter As ListViewRowLocations

    'Window Locking
    Private intLockedLeftPosition As Integer
    ''' <summary>
    ''' Holds, with the left value above, the position captured at Load in Advanced mode; the Move
    ''' handler snaps the window back to it.
    ''' </summary>
    Private intLockedTopPosition As Integer
    Private fntBoldFont As New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
    Private fntRegularFont As New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

    ''' <summary>
    ''' Bitmask of fitted modulators; bits 1 to 6 each stand for modulator 1 to 6, and bit 0 is
    ''' never tested. It stays 0 unless the laser style is 1 or 3.
    ''' </summary>
    Private modPresent As Byte = 0
    ''' <summary>
    ''' Bitmask taken from the shutters-enabled byte; bits 1 to 4 select which safety-card row pairs
    ''' are shown and read.
    ''' </summary>
    Private bdiPresent As Byte = 0
    ''' <summary>
    ''' Copied from the laser data's smart-card parameters during the refresh ticks; only bytes 17
    ''' and 21 are read, each masked to its low three bits. While it is Nothing the cells show "-".
    ''' </summary>
    Private safetyCardData() As Byte
    ''' <summary>
    ''' Index of the last laser-module row, so the safety-card rows can be placed just after it. It
    ''' is left at 0 for styles other than 128 and 129.
    ''' </summary>
    Private ExtModuleLastRow As Integer = 0
    ''' <summary>
    ''' Counts timer ticks once the scheduling steps are done; the timer stops when it reaches 12.
    ''' </summary>
    Private updateOnly As Integer = 0

    ''' <summary>
    ''' Loads the localised caption, button texts and tooltips. Load then overwrites the caption for
    ''' both the Advanced and the Basic display modes.
    ''' </summary>
    Private Sub WriteLanguageStringsAuto()

        Me.Text = My.Resources.FiberViewResource.rs_frmSoftwareVersions_frmSoftwareVersions_T

        ' The power-test button is hidden for laser styles 128, 129 and 130. Its text is still set
        ' below, which has no visible effect.
        If clsLaserSpec.byLaserStyle = 128 Or clsLaserSpec.byLaserStyle = 129 Or clsLaserSpec.byLaserStyle = 130 Then
            Me.tslbtnPowerTest.Visible = False
        End If

        Me.tslbtnPowerTest.Text = My.Resources.FiberViewResource.rs_frmSoftwareVersions_tslbtnPowerTest_T
        Me.tslbtnPowerTest.ToolTipText = My.Resources.FiberViewResource.rs_frmSoftwareVersions_tslbtnPowerTest_TTT
        Me.tslbtnInterlockStatus.Text = My.Resources.FiberViewResource.rs_frmSoftwareVersions_tslbtnInterlockStatus_T
        Me.tslbtnInterlockStatus.ToolTipText = My.Resources.FiberViewResource.rs_frmSoftwareVersions_tslbtnInterlockStatus_TTT
        Me.tslbtnSoftwareVersions.Text = My.Resources.FiberViewResource.rs_frmSoftwareVersions_tslbtnSoftwareVersions_T
        Me.tslbtnSoftwareVersions.ToolTipText = My.Resources.FiberViewResource.rs_frmSoftwareVersions_tslbtnSoftwareVersions_TTT
        Me.tslbtnCommunicationsMonitor.Text = My.Resources.FiberViewResource.rs_frmSoftwareVersions_tslbtnCommunicationsMonitor_T
        Me.tslbtnCommunicationsMonitor.ToolTipText = My.Resources.FiberViewResource.rs_frmSoftwareVersions_tslbtnCommunicationsMonitor_TTT
        Me.tslbtnMachineInterface.Text = My.Resources.FiberViewResource.rs_frmSoftwareVersions_tslbtnMachineInterface_T
        Me.tslbtnMachineInterface.ToolTipText = My.Resources.FiberViewResource.rs_frmSoftwareVersions_tslbtnMachineInterface_TTT
        Me.tslbtnAdvancedDiagnostics.Text = My.Resources.FiberViewResource.rs_frmSoftwareVersions_tslbtnAdvancedDiagnostics_T
        Me.tslbtnAdvancedDiagnostics.ToolTipText = My.Resources.FiberViewResource.rs_frmSoftwareVersions_tslbtnAdvancedDiagnostics_TTT
        Me.tslbtnSave.ToolTipText = My.Resources.FiberViewResource.rs_frmSoftwareVersions_tslbtnSave_TTT
        Me.tslbtnPrint.ToolTipText = My.Resources.FiberViewResource.rs_frmSoftwareVersions_tslbtnPrint_TTT

    End Sub
    ''' <summary>
    ''' The order matters. The presence bitmasks must be read before InitialiseListView, which uses
    ''' them to decide how many module and safety-card rows to add. The timer is enabled last,
    ''' because its ticks write to rows by index and those rows must already exist.
    ''' </summary>
    Private Sub frmSoftwareVersions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        WriteLanguageStringsAuto()
        ' Advanced mode gives a borderless, fixed, centred window that is kept out of the taskbar.
        ' Basic mode gives a normal single-border window whose caption carries the laser serial
        ' number. Any other mode keeps the designer settings.
        Select Case eProgramDisplayMode
            Case eProgramDisplayModes.Advanced
                Me.ShowInTaskbar = False
                Me.ShowIcon = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Me.ControlBox = False
                Me.MaximizeBox = False
                Me.MinimizeBox = False
                Me.StartPosition = FormStartPosition.CenterScreen
                Me.Text = My.Resources.FiberViewResource.rs_frmSoftwareVersions_frmSoftwareVersions_T_Maintenance___Software_Versions
                ' Records the position for the Move handler. In Advanced mode every move is undone
                ' back to this point.
                intLockedTopPosition = Me.Top
                intLockedLeftPosition = Me.Left

            Case eProgramDisplayModes.Basic
                Me.ShowInTaskbar = True
                Me.ShowIcon = True
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                Me.ControlBox = True
                Me.MaximizeBox = False
                Me.MinimizeBox = True
                Me.StartPosition = FormStartPosition.Manual
                Me.Text = My.Resources.FiberViewResource.rs_frmSoftwareVersions_frmSoftwareVersions_T_FiberView___Maintenance___Software_Versions & " - " & My.Resources.FiberViewResource.rs_frmScratch_labLaserSerialNumber_T & " " & clsLaserSpec.strSerialNumber
        End Select

        ' Disables this form's own toolbar button, since it is the form already on show.
        tslbtnSoftwareVersions.Enabled = False

        ' Only laser styles 1 and 3 report modulators; for every other style modPresent stays 0,
        ' so no modulator rows are built and no modulator reads are sent.
        If (clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3) Then
            modPresent = frmStart.LaserServerConnection.LaserData.HPFLNumberOfModulators
        End If
        bdiPresent = frmStart.LaserServerConnection.LaserData.byteShuttersEnabled

        ' Builds the rows; tick code assumes rows 0 to 15 are in this fixed order.
        InitialiseListView()
        ' Restarts the tick count so the timer runs its full number of refresh ticks each time the
        ' form loads.
        updateOnly = 0
        tmrDisplaySoftwareVersions.Enabled = True

    End Sub

    ''' <summary>
    ''' Stops the timer so no tick runs against a form that is closing.
    ''' </summary>
    Private Sub frmSoftwareVersions_FormClosing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FormClosing

        tmrDisplaySoftwareVersions.Enabled = False

    End Sub

    ''' <summary>
    ''' Keeps an Advanced-mode window pinned. Any move, by the user or by code, is reversed to the
    ''' position saved at Load. The form is disabled while Left and Top are reset, then enabled
    ''' again.
    ''' </summary>
    Private Sub frmSoftwareVersions_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        If eProgramDisplayMode = eProgramDisplayModes.Advanced Then
            Me.Enabled = False
            Me.Left = intLockedLeftPosition
            Me.Top = intLockedTopPosition
            Me.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each navigation button only stores the wanted form in eRequiredForm and raises
    ''' booSwitchFormRequest; no form is opened here.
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
    Private Sub tslbtnCommunicationsMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnCommunicationsMonitor.Click
        eRequiredForm = eDisplayForms.CommunicationsMonitor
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
    ''' <summary>
    ''' Asks for a file name, confirms any overwrite, then writes the table as fixed-width text.
    ''' </summary>
    Private Sub tslbtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnSave.Click
        SaveSoftwareScanFile()
    End Sub
    ''' <summary>
    ''' Always sends the report straight to print; the preview option of the shared routine is not
    ''' used from this form.
    ''' </summary>
    Private Sub tslbtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslbtnPrint.Click
        PrintOrPreviewSoftwareScan(clsPrintReportString.PrintPreview.Print)
    End Sub

    ''' <summary>
    ''' A state machine driven by intRowUpdateCounter. The step sequence is 0, 8, 9, 10, 11, 12, 14,
    ''' 15, 16, 17, giving ten ticks, and the last of these brings the counter to LastElement with
    ''' updateOnly = 1. After that each tick runs the refresh branch, until updateOnly reaches 12,
    ''' which takes eleven more ticks. On that tick the timer disables itself.
    ''' </summary>
    Private Sub tmrDisplaySoftwareVersions_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrDisplaySoftwareVersions.Tick

        Dim Msg As String
        Dim versionFieldValues() As String
        Dim progFiles = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
        Dim progFolder As String = progFiles + BrandString.GroupBrandDir + "\" + "FiberView" + "\"

        ' Steps below LastElement send version-read requests; once LastElement is reached, each
        ' tick instead copies whatever replies have arrived into the table.
        If intRowUpdateCounter <> ListViewRowLocations.LastElement Then

            ' All module and safety-card requests are sent together on the first step.
            If intRowUpdateCounter = ListViewRowLocations.FiberView Then
                If (clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3) Then
                    If modPresent > 0 Then
                        ' Example: modPresent = 6 (binary 110) sets bits 1 and 2. That queues PIC
                        ' and PLD version reads for modulators 1 and 2 only.
                        For ii = 1 To 6
                            If (modPresent And (1 << ii)) > 0 Then
                                'modulator PIC
                                frmStart.AddSchedulerTask(eCmdStrings.ReadVersionNumber & "," & Format$(LaserConstants.LaserControlZones.ModulatorZone) & "," & Format$(ii) & "," & Format$(LaserConstants.ModulatorZoneDevices.ModulatorZonePIC))
                                'modulator PLD
                                frmStart.AddSchedulerTask(eCmdStrings.ReadVersionNumber & "," & Format$(LaserConstants.LaserControlZones.ModulatorZone) & "," & Format$(ii) & "," & Format$(LaserConstants.ModulatorZoneDevices.ModulatorZonePLD))

                            End If
                        Next
                    End If
                End If
                ' Queues one PIC version read per laser module, numbered 1 to lmCount; when
                ' lmCount is 0 the loop does not run.
                If clsLaserSpec.byLaserStyle = 128 Or clsLaserSpec.byLaserStyle = 129 Then
                    For i As Integer = 1 To frmStart.LaserServerConnection.LaserData.lmCount
                        frmStart.AddSchedulerTask(eCmdStrings.ReadVersionNumber & "," & Format$(LaserConstants.LaserControlZones.LaserModuleZone) & "," & Format$(i) & "," & Format$(LaserConstants.LaserModuleZoneDevices.LaserModuleZonePIC))
                    Next
                End If

                ' Safety-card diagnostics are read only for style 129, with no shutter control
                ' fitted and shutters enabled. VB's And evaluates all three tests on every call.
                If Not modAppDefs.shutterControl.booShutterFitted And frmStart.LaserServerConnection.LaserData.byteShuttersEnabled <> eShutters.None And clsLaserSpec.byLaserStyle = 129 Then
                    If bdiPresent > 0 Then
                        For ii = 1 To 4
                            ' These diagnostic reads go through ExecuteSingleCommunicationsTask
                            ' rather than AddSchedulerTask, once for each set bit from 1 to 4.
                            If (bdiPresent And (1 << ii)) > 0 Then
                                'Read Safety Card BDI detect details
                                frmStart.ExecuteSingleCommunicationsTask(eCmdStrings.ReadShutterDiagnostics & "," & Convert.ToString(ii))
                            End If
                        Next
                    End If
                End If

            End If

            Select Case intRowUpdateCounter

                Case ListViewRowLocations.FiberView
                    ' Row 0 shows this application's own assembly version.
                    lvSoftwareVersions.Items.Item(0).SubItems.Item(2).Text = My.Application.Info.Version.ToString
                    ' displayStrings returns (0) the full path and (1) the file version. In the
                    ' list, sub-item 2 is the Version column and sub-item 3 is the Location
                    ' column, hence the swapped indices.
                    versionFieldValues = displayStrings("PRIRIVIK.dll")
                    lvSoftwareVersions.Items.Item(2).SubItems.Item(2).Text = versionFieldValues(1)
                    lvSoftwareVersions.Items.Item(2).SubItems.Item(3).Text = versionFieldValues(0)
                    versionFieldValues = displayStrings("FLSCTL2.dll")
                    lvSoftwareVersions.Items.Item(3).SubItems.Item(2).Text = versionFieldValues(1)
                    lvSoftwareVersions.Items.Item(3).SubItems.Item(3).Text = versionFieldValues(0)
                    versionFieldValues = displayStrings("OBNENOR.dll")
                    lvSoftwareVersions.Items.Item(4).SubItems.Item(2).Text = versionFieldValues(1)
                    lvSoftwareVersions.Items.Item(4).SubItems.Item(3).Text = versionFieldValues(0)
                    versionFieldValues = displayStrings("FLCONST2.dll")
                    lvSoftwareVersions.Items.Item(5).SubItems.Item(2).Text = versionFieldValues(1)
                    lvSoftwareVersions.Items.Item(5).SubItems.Item(3).Text = versionFieldValues(0)
                    versionFieldValues = displayStrings("FLSIM2.dll")
                    lvSoftwareVersions.Items.Item(6).SubItems.Item(2).Text = versionFieldValues(1)
                    lvSoftwareVersions.Items.Item(6).SubItems.Item(3).Text = versionFieldValues(0)

                    ' Together with the += 1 after the Select, this moves the counter from 0 to 8
                    ' (DSPSoftware). The DLL rows were filled in this tick and the separator needs
                    ' no request, so those steps are skipped.
                    intRowUpdateCounter += 7
                Case ListViewRowLocations.DSPSoftware
                    ' The DSP read goes through ExecuteSingleCommunicationsTask; the FPGA and PLD
                    ' reads that follow are queued with AddSchedulerTask. Each reads device 1 of
                    ' the control zone.
                    frmStart.ExecuteSingleCommunicationsTask(eCmdStrings.ReadVersionNumber & "," & Format$(LaserConstants.LaserControlZones.ControlZone) & "," & "1" & "," & Format$(LaserConstants.ControlZoneDevices.ControlZoneDSP))
                Case ListViewRowLocations.FPGASoftware
                    frmStart.AddSchedulerTask(eCmdStrings.ReadVersionNumber & "," & Format$(LaserConstants.LaserControlZones.ControlZone) & "," & "1" & "," & Format$(LaserConstants.ControlZoneDevices.ControlZoneFPGA))
                Case ListViewRowLocations.IntlkPLD1Software
                    frmStart.AddSchedulerTask(eCmdStrings.ReadVersionNumber & "," & Format$(LaserConstants.LaserControlZones.ControlZone) & "," & "1" & "," & Format$(LaserConstants.ControlZoneDevices.ControlZoneInterlockPLD1))
                Case ListViewRowLocations.IntlkPLD2Software
                    frmStart.AddSchedulerTask(eCmdStrings.ReadVersionNumber & "," & Format$(LaserConstants.LaserControlZones.ControlZone) & "," & "1" & "," & Format$(LaserConstants.ControlZoneDevices.ControlZoneInterlockPLD2))
                Case ListViewRowLocations.DecodePLDSoftware
                    frmStart.AddSchedulerTask(eCmdStrings.ReadVersionNumber & "," & Format$(LaserConstants.LaserControlZones.ControlZone) & "," & "1" & "," & Format$(LaserConstants.ControlZoneDevices.ControlZonePLD))
                    ' The extra increment plus the common one moves 12 straight to 14, skipping
                    ' the Separator4 row.
                    intRowUpdateCounter += 1
                Case ListViewRowLocations.LaserControlHardware
                    frmStart.ExecuteSingleCommunicationsTask(eCmdStrings.ReadVersionNumber & "," & Format$(LaserConstants.LaserControlZones.ControlZone) & "," & "1" & "," & Format$(LaserConstants.ControlZoneDevices.ControlZonePIC))
                Case ListViewRowLocations.Separator4
                    'skip
            End Select

            ' Steps with no matching case (15, 16 and 17) only advance here, one per tick.
            intRowUpdateCounter += 1
        Else
            ' Refresh branch: it asks frmStart to read the card reports, then rewrites rows from
            ' cached values. It runs on every remaining tick, so late replies still appear.
            If (clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3) Then
                If modPresent > 0 Then
                    For ii = 1 To 6
                        If (modPresent And (1 << ii)) > 0 Then
                            ' Reads the report for each fitted modulator, using the same bit test
                            ' as when the rows were built.
                            frmStart.ReadModulatorCardReport(ii)
                        End If
                    Next
                End If
            End If
            If clsLaserSpec.byLaserStyle = 128 Or clsLaserSpec.byLaserStyle = 129 Then
                For i As Integer = 1 To frmStart.LaserServerConnection.LaserData.lmCount
                    frmStart.ReadLaserModuleCardReport(i)
                Next
            End If

            ' Uses the same conditions as the request step. The same parameter array is assigned
            ' again for each set bit, so any bit from 1 to 4 is enough for safetyCardData to be
            ' filled.
            If Not modAppDefs.shutterControl.booShutterFitted And frmStart.LaserServerConnection.LaserData.byteShuttersEnabled <> eShutters.None And clsLaserSpec.byLaserStyle = 129 Then
                If bdiPresent > 0 Then
                    For ii = 1 To 4
                        If (bdiPresent And (1 << ii)) > 0 Then
                            'Read Safety Card BDI detect details
                            safetyCardData = frmStart.LaserServerConnection.LaserData.SmartCardParameters
                        End If
                    Next
                End If
            End If

            ' Fixed rows 8 to 12 and 14 take the cached results stored at index 1; versionStrings
            ' turns a missing version into "-".
            lvSoftwareVersions.Items.Item(8).SubItems.Item(2).Text = versionStrings(modLaserDefs.FLCC_DSP_Software(1).strVersion)
            lvSoftwareVersions.Items.Item(9).SubItems.Item(2).Text = versionStrings(modLaserDefs.FLCC_FPGA_Software(1).strVersion)
            lvSoftwareVersions.Items.Item(10).SubItems.Item(2).Text = versionStrings(modLaserDefs.FLCC_InterlockPLD1_Software(1).strVersion)
            lvSoftwareVersions.Items.Item(11).SubItems.Item(2).Text = versionStrings(modLaserDefs.FLCC_InterlockPLD2_Software(1).strVersion)
            lvSoftwareVersions.Items.Item(12).SubItems.Item(2).Text = versionStrings(modLaserDefs.FLCC_DecodePLD_Software(1).strVersion)
            lvSoftwareVersions.Items.Item(14).SubItems.Item(2).Text = versionStrings(modLaserDefs.FLCC_Hardware_Rev(1).strVersion)
            ' Any exception while writing module rows, such as a row index past the end of the
            ' list, is swallowed, and the rest of the tick still runs.
            Try
                If (clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3) Then
                    ' j starts at -1 and rises by two per fitted modulator. Example: modulators 1
                    ' and 2 fitted gives the hardware revision in row 16, the PIC in row 17, then
                    ' rows 18 and 19 for modulator 2, matching the order used in
                    ' InitialiseListView.
                    Dim j As Integer = -1
                    For i As Integer = 1 To 6
                        If (modPresent And (1 << i)) > 0 Then
                            j += 1
                            lvSoftwareVersions.Items.Item(16 + j).SubItems.Item(2).Text = versionStrings(modLaserDefs.FLCM_Hardware_Rev(i).strVersion)
                            j += 1
                            lvSoftwareVersions.Items.Item(16 + j).SubItems.Item(2).Text = versionStrings(modLaserDefs.FLCM_PIC_Software(i).strVersion)
                        End If
                    Next
                ElseIf clsLaserSpec.byLaserStyle = 128 Or clsLaserSpec.byLaserStyle = 129 Then
                    ' Set before the loop, so if the loop throws, the safety-card rows are placed
                    ' as though the last module row were 16.
                    ExtModuleLastRow = 16
                    Dim j As Integer = -1
                    For i As Integer = 1 To frmStart.LaserServerConnection.LaserData.lmCount
                        j += 1
                        ' Each laser module has a serial-number row followed by a version row,
                        ' starting at row 16.
                        lvSoftwareVersions.Items.Item(16 + j).SubItems.Item(2).Text = versionStrings(modLaserDefs.MELRADEX_SerialNum(i))
                        j += 1
                        lvSoftwareVersions.Items.Item(16 + j).SubItems.Item(2).Text = versionStrings(modLaserDefs.MELRADEX_SoftwareVersion(i))
                    Next
                    ' Example: lmCount = 3 ends with j = 5, so the last module row is 21 and the
                    ' safety-card rows start at 22. With lmCount = 0, j stays -1 and the result is
                    ' 15.
                    ExtModuleLastRow = 16 + j
                End If
            Catch
                'do nothing
            End Try
            'Update Shutter Control Safety Card
            If clsLaserSpec.byLaserStyle = 129 Then
                ' Safety-card rows come in pairs right after the last laser-module row, one pair
                ' for each set bit from 1 to 4, as they were added at build time.
                Dim rowIndex = ExtModuleLastRow
                For ii = 1 To 4
                    If (bdiPresent And (1 << ii)) > 0 Then
                        rowIndex += 1
                        ' Masking with 7 keeps bits 0 to 2, so the cell shows a number from 0 to
                        ' 7. It shows "-" when no parameters have been copied yet.
                        Msg = If(safetyCardData IsNot Nothing, safetyCardData(17) And &H7, "-")
                        lvSoftwareVersions.Items.Item(rowIndex).SubItems.Item(2).Text = Msg
                        rowIndex += 1
                        Msg = If(safetyCardData IsNot Nothing, safetyCardData(21) And &H7, "-")
                        lvSoftwareVersions.Items.Item(rowIndex).SubItems.Item(2).Text = Msg
                    End If
                Next
            End If
        End If

        ' While the scheduling steps are running this is false, so updateOnly counts only the
        ' final scheduling tick and the refresh ticks.
        If intRowUpdateCounter >= ListViewRowLocations.LastElement Then
            updateOnly += 1
            If updateOnly = 12 Then
                tmrDisplaySoftwareVersions.Enabled = False
                ' Resetting to the first step means the timer, if enabled again, repeats the whole
                ' request sequence.
                intRowUpdateCounter = ListViewRowLocations.FiberView
            End If
        End If

    End Sub
    ''' <summary>
    ''' Looks up the file in the application's base directory and returns a two-element array: (0)
    ''' the full path and (1) the file version text. If the version lookup throws, for example
    ''' because the file is missing, (0) is "-" and (1) is the localised not-found text.
    ''' </summary>
    Private Function displayStrings(ByVal fileName As String) As String()

        Dim versionField As String
        Dim fileLocation As String
        Dim dispStrings() As String

        Dim strSearchDir As String = AppDomain.CurrentDomain.BaseDirectory

        Try
            fileLocation = IO.Path.Combine(strSearchDir, fileName)
            versionField = FileVersionInfo.GetVersionInfo(fileLocation).FileVersion
        Catch ex As Exception
            fileLocation = "-"
            versionField = My.Resources.FiberViewResource.rs_frmSoftwareVersions_Not_Found
        End Try

        ' New String(1) gives upper bound 1, so the array has two elements.
        dispStrings = New String(1) {}
        dispStrings(0) = fileLocation
        dispStrings(1) = versionField

        displayStrings = dispStrings

    End Function
    ''' <summary>
    ''' Converts a cached version to display text, giving "-" when the version is Nothing.
    ''' </summary>
    Private Function versionStrings(ByVal version As String) As String

        If version = Nothing Then
            versionStrings = "-"
        Else
            versionStrings = version.ToString
        End If

    End Function
    ''' <summary>
    ''' Describes the four list columns and the page layout, then hands the list view to the shared
    ''' print grid routine.
    ''' </summary>
    Private Sub PrintOrPreviewSoftwareScan(ByVal Preview As clsPrintReportString.PrintPreview)

        Dim PrintListViewCol As clsPrintReportString.PrintStructureListView
        Dim PrintListViewColCollection As New clsPrintReportString.PrintListViewCollection

        PrintListViewCol = New clsPrintReportString.PrintStructureListView
        ' Each column prints as many data characters as shown here, in a field one character
        ' wider, so adjacent columns are separated by one space.
        PrintListViewCol.Column = 0
        PrintListViewCol.NumberDataColumnChars = 20
        PrintListViewCol.Alignment = clsPrintReportString.Align.Left
        PrintListViewCol.PrintColumnWidth = 21
        PrintListViewColCollection.Add(PrintListViewCol)

        PrintListViewCol = New clsPrintReportString.PrintStructureListView
        PrintListViewCol.Column = 1
        PrintListViewCol.NumberDataColumnChars = 30
        PrintListViewCol.Alignment = clsPrintReportString.Align.Left
        PrintListViewCol.PrintColumnWidth = 31
        PrintListViewColCollection.Add(PrintListViewCol)

        PrintListViewCol = New clsPrintReportString.PrintStructureListView
        PrintListViewCol.Column = 2
        PrintListViewCol.NumberDataColumnChars = 10
        PrintListViewCol.Alignment = clsPrintReportString.Align.Left
        PrintListViewCol.PrintColumnWidth = 11
        PrintListViewColCollection.Add(PrintListViewCol)

        PrintListViewCol = New clsPrintReportString.PrintStructureListView
        PrintListViewCol.Column = 3
        PrintListViewCol.NumberDataColumnChars = 60
        PrintListViewCol.Alignment = clsPrintReportString.Align.Left
        PrintListViewCol.PrintColumnWidth = 61
        PrintListViewColCollection.Add(PrintListViewCol)

        Dim PrintOpts As New clsPrintReportString.PrintOptions
        PrintOpts.CharsPerLine = clsPrintReportString.CharsPerLine.CPL80
        ' Column headings are padded to the same field widths (21, 31, 11 and 61), so each heading
        ' lines up over its data.
        PrintOpts.ColHdr1 = My.Resources.FiberViewResource.rs_frmSoftwareVersions_Type.PadRight(21) & My.Resources.FiberViewResource.rs_frmSoftwareVersions_Name.PadRight(31) & My.Resources.FiberViewResource.rs_frmSoftwareVersions_Version.PadRight(11) & My.Resources.FiberViewResource.rs_frmSoftwareVersions_Location.PadRight(61)
        ' The Portrait option is given the Landscape value, which sets the page orientation.
        PrintOpts.Portrait = clsPrintReportString.PrintOrientation.Landscape
        PrintOpts.Title = My.Resources.FiberViewResource.rs_frmSoftwareVersions_Fiber_Laser_Software_Versions_Report
        PrintOpts.PrintOrPreview = Preview
        PrintOpts.SubTitle = My.Resources.FiberViewResource.rs_frmSoftwareVersions_Software_Versions
        PrintOpts.Boxed = True
        PrintOpts.LeftMarginExtender = clsPrintReportString.MarginExtender.OneQuarterInch
        PrintOpts.RightMarginExtender = clsPrintReportString.MarginExtender.None
        PrintOpts.TopMarginExtender = clsPrintReportString.MarginExtender.OneHalfInch
        PrintOpts.BottomMarginExtender = clsPrintReportString.MarginExtender.OneHalfInch

        Dim alarmcodes As New clsPrintReportString.CPrintGrid
        alarmcodes.PrintGrid(lvSoftwareVersions, PrintListViewColCollection, PrintOpts)

    End Sub
    ''' <summary>
    ''' Creates the Reports folder under the application folder if it is missing, then shows the
    ''' save dialog.
    ''' </summary>
    Private Sub SaveSoftwareScanFile()

        Dim FSO As Scripting.FileSystemObject

        FSO = New Scripting.FileSystemObject
        FSO = CreateObject("Scripting.FileSystemObject")

        If FSO.FolderExists(strApplicationFileFolder & "\Reports") = False Then
            MkDir(strApplicationFileFolder & "\Reports")
        End If

        FSO = Nothing

        SaveFileDialog1.Title = My.Resources.FiberViewResource.rs_frmSoftwareVersions_Save_Configuration_Data
        SaveFileDialog1.FileName = "" 'Reset the file name to nothing
        SaveFileDialog1.AddExtension = True 'Add .apt extension if not present.
        SaveFileDialog1.InitialDirectory = strApplicationFileFolder & "\Reports"
        SaveFileDialog1.Filter = "Fiber Laser Reports (*.txt)|*.txt"
        ' The dialog's own overwrite prompt is turned off; the message box below asks instead.
        SaveFileDialog1.OverwritePrompt = False

        Dim response As DialogResult = SaveFileDialog1.ShowDialog() ' Show the dialog.

        ' Any result other than Cancel goes ahead with the save.
        If response <> Windows.Forms.DialogResult.Cancel Then
            FSO = CreateObject("Scripting.FileSystemObject")
            If FSO.FileExists(SaveFileDialog1.FileName) Then
                ' The file is written only when the user answers Yes; No leaves the existing file
                ' untouched.
                If System.Windows.Forms.MessageBox.Show(My.Resources.FiberViewResource.rs_frmSoftwareVersions_Fiber_Laser_report_file_ & System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName).ToString & My.Resources.FiberViewResource.rs_frmSoftwareVersions__already_exists__OK_to_overwrite__, My.Resources.FiberViewResource.rs_frmSoftwareVersions_Confirm_Overwrite, System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                    SaveSoftwareScanData(SaveFileDialog1.FileName)
                End If
            Else
                SaveSoftwareScanData(SaveFileDialog1.FileName)
            End If
        End If
        FSO = Nothing

    End Sub
    ''' <summary>
    ''' Writes a text report through file number 1. It contains a title, the application version,
    ''' the date and time, a header line of column names, then one line per list row.
    ''' </summary>
    Private Sub SaveSoftwareScanData(ByVal strFileNameAndPath As String)

        Dim ColStr As String        'Column String

        Try
            ' Output mode truncates any existing file.
            FileOpen(1, strFileNameAndPath, OpenMode.Output) 'Open the file, destroying previous content
            PrintLine(1, My.Resources.FiberViewResource.rs_frmSoftwareVersions_Fiber_Laser_Software_Version_Report)
            PrintLine(1, My.Resources.FiberViewResource.rs_frmSoftwareVersions_Generated_by___FiberView_version_ & My.Application.Info.Version.ToString)
            PrintLine(1, My.Resources.FiberViewResource.rs_frmSoftwareVersions_Date___ & Date.Now.ToString("MMM dd, yyyy"))
            PrintLine(1, My.Resources.FiberViewResource.rs_frmSoftwareVersions_Time___ & TimeString)
            PrintLine(1)

            Dim I, J As Integer
            Dim intNumSpaces As Integer
            Dim strRowString As String = ""
            Dim strTemp As String = ""
            For I = 0 To lvSoftwareVersions.Columns.Count - 1
                ' Each column name is padded to 60 characters. A name longer than 60 gives a
                ' negative count, the padding loop then runs zero times, and the text is written
                ' in full without truncation.
                intNumSpaces = 60 - Len(lvSoftwareVersions.Columns(I).Text)
                strTemp = lvSoftwareVersions.Columns(I).Text
                strRowString = strRowString & strTemp
                For J = 1 To intNumSpaces
                    strRowString = strRowString & " "
                Next J
            Next I

            PrintLine(1, strRowString)
            PrintLine(1)

            'Print String Parameters ****************************************************************************************
            'Now work out what information should be displayed and put value element into a string for displaying it
            For I = 0 To lvSoftwareVersions.Items.Count - 1
                strRowString = ""
                For J = 0 To lvSoftwareVersions.Columns.Count - 1
                    ' Same rule for each cell. For example, "DSP" (3 characters) is followed by 57
                    ' spaces, so each column starts 60 characters after the previous one.
                    intNumSpaces = 60 - Len(lvSoftwareVersions.Items(I).SubItems(J).Text)
                    strTemp = lvSoftwareVersions.Items(I).SubItems(J).Text
                    strRowString = strRowString & strTemp
                    For K = 1 To intNumSpaces
                        strRowString = strRowString & " "
                    Next K
                Next J
                PrintLine(1, strRowString)
            Next I

        Catch ex As Exception
            'File number 1 is not valid or the file is already open
            Select Case Err.Number
                ' Visual Basic runtime error 55 means the file is already open; every other error
                ' is reported together with its number.
                Case 55 : System.Windows.Forms.MessageBox.Show(My.Resources.FiberViewResource.rs_frmSoftwareVersions_The_requested_Fiber_Laser_software_version_report_file_is_already_open_, My.Resources.FiberViewResource.rs_frmSoftwareVersions_File_Save_Failed, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                Case Else : System.Windows.Forms.MessageBox.Show(My.Resources.FiberViewResource.rs_frmSoftwareVersions_Error_ & Err.Number.ToString & My.Resources.FiberViewResource.rs_frmSoftwareVersions__occurred_while_attempting_to_save_the_Fiber_Laser_software_version_report_file_, My.Resources.FiberViewResource.rs_frmSoftwareVersions_File_Save_Failed, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            End Select
        Finally
            ' Runs on both success and failure, so file number 1 is released before the next save.
            FileClose(1)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the columns and every row in a fixed order. Rows 0 to 15 match ListViewRowLocations.
    ''' After them come two rows per fitted modulator (styles 1 and 3) or two per laser module
    ''' (styles 128 and 129), then, for style 129, two rows for each set bit from 1 to 4 of
    ''' bdiPresent.
    ''' </summary>
    Private Sub InitialiseListView()

        Dim strType As String
        Dim Msg As String

        lvSoftwareVersions.View = View.Details
        lvSoftwareVersions.GridLines = True

        ' Arguments come in triples of heading, alignment and width in pixels.
        ListViewMakeColumnHeaders(lvSoftwareVersions, _
            My.Resources.FiberViewResource.rs_frmSoftwareVersions_Type, HorizontalAlignment.Left, 125, _
            My.Resources.FiberViewResource.rs_frmSoftwareVersions_Name, HorizontalAlignment.Left, 150, _
            My.Resources.FiberViewResource.rs_frmSoftwareVersions_Version, HorizontalAlignment.Left, 100, _
            My.Resources.FiberViewResource.rs_frmSoftwareVersions_Location, HorizontalAlignment.Left, 800)

        ' Each row supplies Type, then Name, Version and Location as sub-items. A blank Type marks
        ' a continuation of the group above.
        ListViewMakeRow(lvSoftwareVersions, 0, My.Resources.FiberViewResource.rs_frmSoftwareVersions_Main_Application, _
            My.Resources.FiberViewResource.rs_frmSoftwareVersions_FiberView, My.Application.Info.Version.ToString, Application.StartupPath.ToString)

        ListViewMakeRow(lvSoftwareVersions, 0, " ", _
             " ", " ", " ")

        'DLLs
        ListViewMakeRow(lvSoftwareVersions, 0, My.Resources.FiberViewResource.rs_frmSoftwareVersions_Support_DLLs, _
             My.Resources.FiberViewResource.rs_frmSoftwareVersions_Data_Server, "?", "?")

        ListViewMakeRow(lvSoftwareVersions, 0, " ", _
             My.Resources.FiberViewResource.rs_frmSoftwareVersions_Communications_Controller, "?", "?")

        ListViewMakeRow(lvSoftwareVersions, 0, " ", _
             My.Resources.FiberViewResource.rs_frmSoftwareVersions_Packet_Manager, "?", "?")

        ListViewMakeRow(lvSoftwareVersions, 0, " ", _
             My.Resources.FiberViewResource.rs_frmSoftwareVersions_Constants, "?", "?")

        ListViewMakeRow(lvSoftwareVersions, 0, " ", _
             My.Resources.FiberViewResource.rs_Simulation, "?", "?")

        ListViewMakeRow(lvSoftwareVersions, 0, " ", _
             " ", " ", " ")

        ' Device versions start from whatever is already cached, or a single space when nothing is
        ' cached; the timer overwrites them later.
        ListViewMakeRow(lvSoftwareVersions, 0, My.Resources.FiberViewResource.rs_frmSoftwareVersions_Embedded_Device, _
             My.Resources.FiberViewResource.rs_frmSoftwareVersions_DSP, If(modLaserDefs.FLCC_DSP_Software(1).strVersion = Nothing, " ", modLaserDefs.FLCC_DSP_Software(1).strVersion.ToString), My.Resources.FiberViewResource.rs_frmSoftwareVersions_Laser_Controller)

        ListViewMakeRow(lvSoftwareVersions, 0, " ", _
             My.Resources.FiberViewResource.rs_frmSoftwareVersions_FPGA, If(modLaserDefs.FLCC_FPGA_Software(1).strVersion = Nothing, " ", modLaserDefs.FLCC_FPGA_Software(1).strVersion.ToString), My.Resources.FiberViewResource.rs_frmSoftwareVersions_Laser_Controller)

        ListViewMakeRow(lvSoftwareVersions, 0, " ", _
             My.Resources.FiberViewResource.rs_frmSoftwareVersions_Interlock_PLD_1, If(modLaserDefs.FLCC_InterlockPLD1_Software(1).strVersion = Nothing, " ", modLaserDefs.FLCC_InterlockPLD1_Software(1).strVersion.ToString), My.Resources.FiberViewResource.rs_frmSoftwareVersions_Laser_Controller)


        ListViewMakeRow(lvSoftwareVersions, 0, " ", _
             My.Resources.FiberViewResource.rs_frmSoftwareVersions_Interlock_PLD_2, If(modLaserDefs.FLCC_InterlockPLD2_Software(1).strVersion = Nothing, " ", modLaserDefs.FLCC_InterlockPLD2_Software(1).strVersion.ToString), My.Resources.FiberViewResource.rs_frmSoftwareVersions_Laser_Controller)

        ListViewMakeRow(lvSoftwareVersions, 0, " ", _
            My.Resources.FiberViewResource.rs_frmSoftwareVersions_Decode_PLD, If(modLaserDefs.FLCC_DecodePLD_Software(1).strVersion = Nothing, " ", modLaserDefs.FLCC_DecodePLD_Software(1).strVersion.ToString), My.Resources.FiberViewResource.rs_frmSoftwareVersions_Laser_Controller)

        ListViewMakeRow(lvSoftwareVersions, 0, " ", _
             " ", " ", " ")

        ListViewMakeRow(lvSoftwareVersions, 0, My.Resources.FiberViewResource.rs_frmSoftwareVersions_Hardware, _
           My.Resources.FiberViewResource.rs_frmSoftwareVersions_Main_Control, If(modLaserDefs.FLCC_Hardware_Rev(1).strVersion = Nothing, " ", modLaserDefs.FLCC_Hardware_Rev(1).strVersion.ToString), My.Resources.FiberViewResource.rs_frmSoftwareVersions_Laser_Controller)

        ListViewMakeRow(lvSoftwareVersions, 0, " ", _
             " ", " ", " ")

        If (clsLaserSpec.byLaserStyle = 1 Or clsLaserSpec.byLaserStyle = 3) Then
            strType = My.Resources.FiberViewResource.rs_frmSoftwareVersions_Modulator
            If modPresent > 0 Then
                For ii = 1 To 6
                    If (modPresent And (1 << ii)) > 0 Then
                        ' Each "1" in the resource text is replaced by the modulator number, so
                        ' modulator 3 is shown with a 3 in its name.
                        ListViewMakeRow(lvSoftwareVersions, 0, strType, _
                            Replace(My.Resources.FiberViewResource.rs_frmSoftwareVersions_Modulator_1, "1", ii.ToString), If(modLaserDefs.FLCM_Hardware_Rev(ii).strVersion = Nothing, " ", modLaserDefs.FLCM_Hardware_Rev(ii).strVersion.ToString), My.Resources.FiberViewResource.rs_frmSoftwareVersions_Laser_Controller)

                        ' Blanked after the first row so the type label appears only once at the
                        ' top of the group.
                        strType = ""

                        ListViewMakeRow(lvSoftwareVersions, 0, strType, _
                            Replace(My.Resources.FiberViewResource.rs_frmSoftwareVersions_Modulator_1_PIC, "1", ii.ToString), If(modLaserDefs.FLCM_PIC_Software(ii).strVersion = Nothing, " ", modLaserDefs.FLCM_PIC_Software(ii).strVersion.ToString), My.Resources.FiberViewResource.rs_frmSoftwareVersions_Laser_Controller)

                    End If
                Next
            End If

        End If

        If clsLaserSpec.byLaserStyle = 128 Or clsLaserSpec.byLaserStyle = 129 Then
            strType = My.Resources.FiberViewResource.rs_frmSoftwareVersions_LaserModules
            ' Two rows per module, serial number then version, in the same order the timer writes
            ' to them.
            For i As Integer = 1 To frmStart.LaserServerConnection.LaserData.lmCount
                ListViewMakeRow(lvSoftwareVersions, 0, strType, _
                            i.ToString & " " & My.Resources.FiberViewResource.rs_Serial_Number, If(modLaserDefs.MELRADEX_SerialNum(i) = Nothing, " ", modLaserDefs.MELRADEX_SerialNum(i).ToString), My.Resources.FiberViewResource.rs_frmSoftwareVersions_Laser_Controller)

                strType = ""

                ListViewMakeRow(lvSoftwareVersions, 0, strType, _
                            i.ToString & " " & My.Resources.FiberViewResource.rs_Version, If(modLaserDefs.MELRADEX_SoftwareVersion(i) = Nothing, " ", modLaserDefs.MELRADEX_SoftwareVersion(i).ToString), My.Resources.FiberViewResource.rs_frmSoftwareVersions_Laser_Controller)
            Next
        End If


        'Add Shutter as well for MCA Class A Difference
        If clsLaserSpec.byLaserStyle = 129 Then
            ' On a fresh form safetyCardData has not yet been assigned, so these cells start as
            ' "-" until the refresh ticks copy the card parameters.
            strType = My.Resources.FiberViewResource.rs_SafetyCard
            'BDI Present
            For i = 1 To 4
                If (bdiPresent And (1 << i)) > 0 Then
                    'extract the smart card version
                    Msg = If(safetyCardData IsNot Nothing, safetyCardData(17) And &H7, "-")
                    ListViewMakeRow(lvSoftwareVersions, 0, strType, _
                        i.ToString & " CPLD A " & My.Resources.FiberViewResource.rs_Version, Msg, My.Resources.FiberViewResource.rs_frmSoftwareVersions_Laser_Controller)

                    strType = ""

                    'extract the BDI driver version
                    Msg = If(safetyCardData IsNot Nothing, safetyCardData(21) And &H7, "-")
                    ListViewMakeRow(lvSoftwareVersions, 0, strType, _
                        i.ToString & " CPLD B " & My.Resources.FiberViewResource.rs_Version, Msg, My.Resources.FiberViewResource.rs_frmSoftwareVersions_Laser_Controller)
                End If
            Next

        End If

    End Sub
    ''' <summary>
    ''' Clears existing columns, then reads header_info three items at a time. A count that is not a
    ''' multiple of three would index past the end of the array.
    ''' </summary>
    Private Sub ListViewMakeColumnHeaders(ByVal lvw As ListView, ByVal ParamArray header_info() As Object)

        ' Remove old items.
        lvw.Columns.Clear()

        ' Add new items.
        For i As Integer = header_info.GetLowerBound(0) To _
            header_info.GetUpperBound(0) Step 3
            ' Add the column header.
            Dim hd As ColumnHeader = lvw.Columns.Add( _
                header_info(i), -1, _
                CType(header_info(i + 1), HorizontalAlignment))

            ' Size the column header.
            hd.Width = CType(header_info(i + 2), Integer)
        Next i

    End Sub
    ''' <summary>
    ''' Adds one row: item_title becomes the first column and each following string becomes the next
    ''' sub-item, in order.
    ''' </summary>
    Private Sub ListViewMakeRow(ByVal lvw As ListView, ByVal image_index As Integer, ByVal item_title As String, ByVal ParamArray subitem_titles() As String)

        ' Add the menu item.
        Dim itm As ListViewItem = lvw.Items.Add(item_title)
        ' The index is passed in as 0 by every call on this form.
        itm.ImageIndex = image_index

        ' Add the subitems.
        For i As Integer = subitem_titles.GetLowerBound(0) To _
            subitem_titles.GetUpperBound(0)
            itm.SubItems.Add(subitem_titles(i))
        Next i

    End Sub

End Class
