' Holds the module-wide DAO log handles and the routines that start and end a laser session,
' derive feature flags from the firmware version, keep per-laser settings in the registry, migrate
' settings after a program upgrade, and pick a resize cursor over the drawn drag line.
' OpenNewLaserType opens the per-laser logs, seeds and loads registry settings, and sets
' booLaserSetUpDone. ShutDown reads that flag to decide whether to close those logs through
' CloseCurrentLaserType. All registry paths are built from a BrandString prefix plus
' clsLaserSpec.strSerialNumber, so the serial number must be known before any of these routines
' run.
Imports VB = Microsoft.VisualBasic
Imports FiberView.clsGlobal
Imports FiberView.modFunctions
Imports System.Windows.Forms
Imports System.Configuration
Imports Microsoft.Win32

Partial Module modSubroutines


#Region "Global Variables"
    '--- Laser Type Specific Databases!

    Public SystemEventLog As DAO.Database   'system discrepency event log file database object used by events object !! This was part of another "System Log File" but was degraded to the date ofevents, eventnum and frntline diagnostic data fields.

    Public AlarmLog As DAO.Database      'alarm log file database object used by alarm object
    Public WarningLog As DAO.Database    'warning log file database object used by warning object
    Public EventLog As DAO.Database      'event(discrepency) log fiel database object used by events log
    Public AlarmDataLog As DAO.Database  'Alarm Data from laser that holds all event and alarm memeory data from the laser
    Public MaintLog As DAO.Database      'Maintenance Properties database
    Public DisplayLog As DAO.Database    'Display log for the display trigger
    ''' <summary>
    ''' Module-wide table and field handles, declared here for use outside this code.
    ''' </summary>
    Public RequiredTable As DAO.TableDef
    Public LogField As DAO.Field
    ''' <summary>
    ''' Supplies the registry key prefixes (current, legacy and software subkey) that every registry
    ''' path in this module is built from.
    ''' </summary>
    Private BrandString As New FiberViewClassLib.clsBrandingStrings

    ''' <summary>
    ''' Module-wide list of error text, exposed for other code to append to or read.
    ''' </summary>
    Public errorlog As New List(Of String)
    ''' <summary>
    ''' One DAO engine instance created with the module and shared through Friend access.
    ''' </summary>
    Friend DAODBEngine_definst As New DAO.DBEngine
#End Region
    ''' <summary>
    ''' Ordered vertices of the drawn output line; IsMouseOnDragLine reads them by index or as
    ''' consecutive segments, depending on the output mode.
    ''' </summary>
    Private Property DragLinePoints As New List(Of Point)


    ''' <summary>
    ''' Empties the vertex list, after which any indexed lookup in IsMouseOnDragLine fails and the
    ''' method returns the default cursor.
    ''' </summary>
    Private Sub ClearDragLinePoints()
        DragLinePoints.Clear()
    End Sub


    ''' <summary>
    ''' Returns SizeNS over a horizontal segment, SizeWE over a vertical one, and Default otherwise.
    ''' Any exception, such as an index past the end of a short or empty DragLinePoints, is
    ''' swallowed by the empty Catch, and Default is returned.
    ''' </summary>
    Public Function IsMouseOnDragLine(ByRef mouseP As Point, ByRef eLaserOutputMode As OutputMode) As Cursor
        Try
            Select Case eLaserOutputMode

                Case OutputMode.CW
                    ' CW uses only the first two vertices as one horizontal line. The mouse must
                    ' lie within their X span and exactly on the first vertex's Y.
                    If (mouseP.X >= DragLinePoints(0).X And mouseP.X <= DragLinePoints(1).X) Then
                        If (mouseP.Y = DragLinePoints(0).Y) Then
                            Return Cursors.SizeNS
                        End If
                    End If

                Case OutputMode.Single_Sector_Pulse
                    If (mouseP.X >= DragLinePoints(0).X And mouseP.X <= DragLinePoints(1).X) Then

                        If (mouseP.Y = DragLinePoints(0).Y) Then
                            Return Cursors.SizeNS
                        End If

                    ElseIf (mouseP.Y >= DragLinePoints(1).Y And mouseP.Y <= DragLinePoints(3).Y) Then

                        ' Matches only when the mouse X is one pixel right of vertex 1's X, not on
                        ' it.
                        If (mouseP.X - 1 = DragLinePoints(1).X) Then
                            Return Cursors.SizeWE
                        End If

                    End If

                ' Covers every enum value from Pulse_Overlap through Pulse_Sequence. Each vertex
                ' is paired with the one before it to form an axis-aligned segment.
                Case OutputMode.Pulse_Overlap To OutputMode.Pulse_Sequence
                    ' Starts at the origin, so the first vertex is compared against (0,0). If that
                    ' vertex has X = 0 or Y = 0, a segment from the origin is tested.
                    Dim PriorLocation As New Point(0, 0)
                    For Each pointBeingChecked As Point In DragLinePoints

                        ' Example: with vertices (10,50), (10,20), (40,20), the pair
                        ' (10,50)-(10,20) is vertical at X = 10. A mouse at (10,30) therefore gets
                        ' SizeWE. The pair (10,20)-(40,20) is horizontal, so a mouse at (25,20)
                        ' gets SizeNS.
                        If Object.Equals(pointBeingChecked.X, PriorLocation.X) Then  'Compare then x coords if equal comapre y coords to find line
                            ' Both orderings of the Y bounds are checked so that segments drawn
                            ' upward or downward both match.
                            If ((mouseP.Y >= PriorLocation.Y And mouseP.Y <= pointBeingChecked.Y) Or (mouseP.Y <= PriorLocation.Y And mouseP.Y >= pointBeingChecked.Y)) And mouseP.X = pointBeingChecked.X Then
                                Return Cursors.SizeWE
                            End If
                        ElseIf Object.Equals(pointBeingChecked.Y, PriorLocation.Y) Then 'compare the Y coords if equl compare the X cords to find the line
                            If ((mouseP.X >= PriorLocation.X And mouseP.X <= pointBeingChecked.X) Or (mouseP.X <= PriorLocation.X And mouseP.X >= pointBeingChecked.X)) And mouseP.Y = pointBeingChecked.Y Then
                                Return Cursors.SizeNS
                            End If
                        End If
                        PriorLocation = pointBeingChecked
                    Next

                ' The mouse X must lie between the first and last vertex, and its Y between the
                ' vertices a quarter and three quarters of the way along. With 100 vertices these
                ' are indices 25 and 75.
                Case OutputMode.Sine
                    If (mouseP.X >= DragLinePoints(0).X And mouseP.X <= DragLinePoints(DragLinePoints.Count - 1).X) Then

                        Dim index1 As Integer = DragLinePoints.Count \ 4
                        Dim index2 As Integer = (DragLinePoints.Count \ 4) * 3
                        If mouseP.Y >= DragLinePoints(index1).Y And mouseP.Y <= DragLinePoints(index2).Y Then

                            ' Only an exact pixel match with one of the vertices returns SizeNS.
                            ' Point equality compares X and Y by value.
                            For Each pointBeingChecked As Point In DragLinePoints
                                If Object.Equals(pointBeingChecked, mouseP) Then
                                    Return Cursors.SizeNS
                                End If
                            Next

                        End If

                    End If

                ' Fiber_Pierce has no hit test and falls through to the final Default return.
                Case OutputMode.Fiber_Pierce

                Case Else
                    Return Cursors.Default

            End Select
        Catch
        End Try
        Return Cursors.Default
    End Function
    ''--- Close the current laser type
    Public Sub CloseCurrentLaserType()
        ' Closes the five per-laser logs that OpenNewLaserType opens. It then clears
        ' booLaserSetUpDone so that a later ShutDown does not trap events or close these logs
        ' again.
        CloseAlarmLog(strLaserName)
        CloseWarningLog(strLaserName)
        CloseEventLog(strLaserName)
        CloseAlarmDataLog(strLaserName)
        CloseMaintLog(strLaserName)
        booLaserSetUpDone = False

    End Sub

    ''--- Shut down program comletely with housekeeping!
    Public Sub ShutDown()

        Try
            ' Saves the remote-control demand so it can be restored as the simulation control mode
            ' on the next run. Because this is inside the Try, a failure here skips the event
            ' trapping and log closing below but not the form handling.
            My.Computer.Registry.SetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "LastSimulationControlMode", frmStart.LaserServerConnection.LaserData.booRemoteControlOn.varDemand)


            ' booLaserSetUpDone is only set at the end of OpenNewLaserType, so event 2 is trapped
            ' and the logs are closed only for a session that finished setting up.
            If booLaserSetUpDone Then
                shoEventNum = 2
                TrapEvents()

                CloseCurrentLaserType()

            End If

            shoSystemEventNum = 2
            TrapSystemEvents()

        Catch ex As Exception
        End Try

        ' ToDesktop closes and disposes the start form. Any other mode resets the GUI and the
        ' laser server connection and returns to searching for a laser.
        If eProgramShutDownMode = eProgramShutdownModes.ToDesktop Then
            frmStart.Close()
            frmStart.Dispose()
        Else
            frmStart.SetGUIToDefaultState()
            frmStart.RestartLaserServerConnection()
            frmStart.Show()
            frmStart.RestartLaserSearch()

        End If
    End Sub

    Public Sub DetermineLaserCapability(ByRef strEmbeddedSoftwareVersion As String)
        Dim lngNumericEmbeddedSoftwareVersion As Long
        ' A version string shorter than three characters returns at once and leaves every
        ' capability flag as it was, including flags from a previous laser.
        If strEmbeddedSoftwareVersion.Length < 3 Then
            Exit Sub
        End If

        lngNumericEmbeddedSoftwareVersion = modFunctions.NewConvertSoftwareVersionStringToNumeric(strEmbeddedSoftwareVersion)

        ' All flags are reset to False first, so each tier below only has to switch on what it
        ' supports. booIPv6Supported stays False in every branch.
        With clsLaserSpec
            .booProcessCyclesSupported = False
            .booLibraryShapesSupported = False
            .booBurstModeSupported = False
            .booExtendedZoneStatusMessagingSupported = False
            .booRunTimersSupported = False
            .booMCIFPowerOnStatusReportingSupported = False
            .booFanCoolingSupported = False
            .booEPCLevelReportingSupported = False
            .booCommunicationsWatchdogsSupported = False
            .booTCPIPSupported = False
            .booIPv6Supported = False
            .booVariableBaudRatesSupported = False
            .booPowerInPercentage = False
            .booLowPowerModeAvailable = False
            .booHighSpecPierceDetectAvailable = False
            .booPsetPierceDetectAvailable = False
            .booControlLogsAvailable = False
            .booSimmerModeAvailable = False
            .booPulseToSimmer = False
            ' Style 130 enables its feature set regardless of version and never enables low power
            ' mode, Pset pierce detect or control logs. Only simmer mode (from 9A5) and pulse to
            ' simmer (from 9A7) are gated by version.
            If .byLaserStyle = 130 Then
                .booProcessCyclesSupported = True
                .booLibraryShapesSupported = True
                .booBurstModeSupported = True
                .booExtendedZoneStatusMessagingSupported = True
                .booRunTimersSupported = True
                .booMCIFPowerOnStatusReportingSupported = True
                .booFanCoolingSupported = True
                .booEPCLevelReportingSupported = True
                .booCommunicationsWatchdogsSupported = True
                .booTCPIPSupported = True
                .booVariableBaudRatesSupported = True
                .booPowerInPercentage = True
                .booHighSpecPierceDetectAvailable = True
                If lngNumericEmbeddedSoftwareVersion >= NewConvertSoftwareVersionStringToNumeric("9A5") Then
                    .booSimmerModeAvailable = True
                End If
                If lngNumericEmbeddedSoftwareVersion >= NewConvertSoftwareVersionStringToNumeric("9A7") Then
                    .booPulseToSimmer = True
                End If

            Else

                ' The ElseIf chain tests thresholds from highest to lowest, so only the highest
                ' tier reached applies. Each lower tier enables a subset of the one above. A
                ' version at or above 8B3 but below 8B7 gets the 8B3 set, and anything below 3A4
                ' keeps every flag False. This ordering relies on
                ' NewConvertSoftwareVersionStringToNumeric preserving version order.
                If lngNumericEmbeddedSoftwareVersion >= NewConvertSoftwareVersionStringToNumeric("8B7") Then
                    .booProcessCyclesSupported = True
                    .booLibraryShapesSupported = True
                    .booBurstModeSupported = True
                    .booExtendedZoneStatusMessagingSupported = True
                    .booRunTimersSupported = True
                    .booMCIFPowerOnStatusReportingSupported = True
                    .booFanCoolingSupported = True
                    .booEPCLevelReportingSupported = True
                    .booCommunicationsWatchdogsSupported = True
                    .booTCPIPSupported = True
                    .booVariableBaudRatesSupported = True
                    .booPowerInPercentage = True
                    .booLowPowerModeAvailable = True
                    .booHighSpecPierceDetectAvailable = True
                    .booSimmerModeAvailable = True
                    .booControlLogsAvailable = True '12/2020 future proofing

                    ' For build configurations 0 and 1, vhpConfiguration 0 adds Pset pierce
                    ' detect, and any other value turns simmer back off. Other build
                    ' configurations keep simmer on without Pset pierce detect.
                    If .intBuildConfiguration = 1 Or .intBuildConfiguration = 0 Then 'standard type build AND Standard Gen 3
                        If (.vhpConfiguration = 0) Then
                            .booPsetPierceDetectAvailable = True
                        Else
                            .booSimmerModeAvailable = False
                        End If
                    End If


                ElseIf lngNumericEmbeddedSoftwareVersion >= NewConvertSoftwareVersionStringToNumeric("8B3") Then
                    .booProcessCyclesSupported = True
                    .booLibraryShapesSupported = True
                    .booBurstModeSupported = True
                    .booExtendedZoneStatusMessagingSupported = True
                    .booRunTimersSupported = True
                    .booMCIFPowerOnStatusReportingSupported = True
                    .booFanCoolingSupported = True
                    .booEPCLevelReportingSupported = True
                    .booCommunicationsWatchdogsSupported = True
                    .booTCPIPSupported = True
                    .booVariableBaudRatesSupported = True
                    .booPowerInPercentage = True
                    .booLowPowerModeAvailable = True
                    .booHighSpecPierceDetectAvailable = True

                ElseIf lngNumericEmbeddedSoftwareVersion >= NewConvertSoftwareVersionStringToNumeric("8A3") Then
                    .booProcessCyclesSupported = True
                    .booLibraryShapesSupported = True
                    .booBurstModeSupported = True
                    .booExtendedZoneStatusMessagingSupported = True
                    .booRunTimersSupported = True
                    .booMCIFPowerOnStatusReportingSupported = True
                    .booFanCoolingSupported = True
                    .booEPCLevelReportingSupported = True
                    .booCommunicationsWatchdogsSupported = True
                    .booTCPIPSupported = True
                    .booVariableBaudRatesSupported = True
                    .booPowerInPercentage = True
                    .booLowPowerModeAvailable = True
                ElseIf lngNumericEmbeddedSoftwareVersion >= NewConvertSoftwareVersionStringToNumeric("3A9") Then
                    .booProcessCyclesSupported = True
                    .booLibraryShapesSupported = True
                    .booBurstModeSupported = True
                    .booExtendedZoneStatusMessagingSupported = True
                    .booRunTimersSupported = True
                    .booMCIFPowerOnStatusReportingSupported = True
                    .booFanCoolingSupported = True
                    .booEPCLevelReportingSupported = True
                    .booCommunicationsWatchdogsSupported = True
                    .booTCPIPSupported = True
                    .booVariableBaudRatesSupported = True
                ElseIf lngNumericEmbeddedSoftwareVersion >= NewConvertSoftwareVersionStringToNumeric("3A7") Then
                    .booProcessCyclesSupported = True
                    .booLibraryShapesSupported = True
                    .booBurstModeSupported = True
                    .booExtendedZoneStatusMessagingSupported = True
                    .booRunTimersSupported = True
                    .booMCIFPowerOnStatusReportingSupported = True
                    .booFanCoolingSupported = True
                    .booEPCLevelReportingSupported = True
                    .booCommunicationsWatchdogsSupported = .booTCPIPSupported
                ElseIf lngNumericEmbeddedSoftwareVersion >= NewConvertSoftwareVersionStringToNumeric("3A6") Then
                    .booProcessCyclesSupported = True
                    .booLibraryShapesSupported = True
                    .booBurstModeSupported = True
                    .booExtendedZoneStatusMessagingSupported = True
                    .booRunTimersSupported = True
                    .booMCIFPowerOnStatusReportingSupported = True
                ElseIf lngNumericEmbeddedSoftwareVersion >= NewConvertSoftwareVersionStringToNumeric("3A4") Then
                    .booProcessCyclesSupported = True
                    .booLibraryShapesSupported = True
                    .booBurstModeSupported = True
                    .booExtendedZoneStatusMessagingSupported = True
                End If

            End If
        End With

    End Sub
    ''--- Check for program updates
    Public Sub CheckForSoftwareUpdates(ByVal multipleInstances As Boolean)
        Dim intOldMajorVersion, intNewMajorVersion As Short
        Dim intOldMinorVersion, intNewMinorVersion As Short
        Dim intOldRevisionVersion, intNewRevisionVersion As Short
        Dim fso As Scripting.FileSystemObject = New Scripting.FileSystemObject
        Dim strThisExecutionKey As String = BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config"

        Dim intCurrentProgramVersionNumber As Integer
        Dim intNewProgramVersionNumber As Integer

        ' Each stored version part is created as 0 when absent. On a first run the stored version
        ' is therefore 0, which selects the first migration branch.
        If My.Computer.Registry.GetValue(strThisExecutionKey, "CurrentMajorVersion", Nothing) Is Nothing Then
            My.Computer.Registry.SetValue(strThisExecutionKey, "CurrentMajorVersion", 0)
        End If
        intOldMajorVersion = My.Computer.Registry.GetValue(strThisExecutionKey, "CurrentMajorVersion", 0)

        If My.Computer.Registry.GetValue(strThisExecutionKey, "CurrentMinorVersion", Nothing) Is Nothing Then
            My.Computer.Registry.SetValue(strThisExecutionKey, "CurrentMinorVersion", 0)
        End If
        intOldMinorVersion = My.Computer.Registry.GetValue(strThisExecutionKey, "CurrentMinorVersion", 0)

        If My.Computer.Registry.GetValue(strThisExecutionKey, "CurrentRevisionVersion", Nothing) Is Nothing Then
            My.Computer.Registry.SetValue(strThisExecutionKey, "CurrentRevisionVersion", 0)
        End If
        intOldRevisionVersion = My.Computer.Registry.GetValue(strThisExecutionKey, "CurrentRevisionVersion", 0)

        ' Packs the version as major*100 + minor*10 + revision. For example, 2.4.0 gives 240 and
        ' 2.1.0 gives 210.
        intCurrentProgramVersionNumber = (intOldMajorVersion * 100) + (intOldMinorVersion * 10) + (intOldRevisionVersion)
        intNewProgramVersionNumber = (My.Application.Info.Version.Major * 100) + (My.Application.Info.Version.Minor * 10) + (My.Application.Info.Version.Revision)


        ' Migrations run only when the stored and running versions differ. Select Case runs only
        ' the first matching branch, so each branch repeats every step that still applies to older
        ' stored versions.
        If intCurrentProgramVersionNumber <> intNewProgramVersionNumber Then

            Select Case intCurrentProgramVersionNumber
                Case Is <= 200
                    ' Stored versions up to 200 also lose the whole SimulationData folder,
                    ' contents included.
                    fso = CreateObject("Scripting.FileSystemObject")
                    If fso.FolderExists(strApplicationFileFolder & "\SimulationData") Then
                        fso.DeleteFolder(strApplicationFileFolder & "\SimulationData")
                    End If
                    fso = Nothing
                    'Have you checked on/off during the calibration operation since V2.00?
                    If Not My.Computer.Registry.GetValue(strThisExecutionKey, "AllowSpaceBarOff", Nothing) Is Nothing Then

                        Dim keySoftware As RegistryKey
                        Dim objOLdOnOffState As Boolean

                        ' Copies the old AllowSpaceBarOff value into AllowHotkeyOff, updates the
                        ' in-memory flag, and deletes the old value. The Nothing check above
                        ' ensures the value exists before DeleteValue is called with
                        ' throwOnMissingValue set to True.
                        keySoftware = My.Computer.Registry.CurrentUser.OpenSubKey(BrandString.SoftwareSubKey & clsLaserSpec.strSerialNumber & "\Config", True)
                        objOLdOnOffState = keySoftware.GetValue("AllowSpaceBarOff") 'get the current property
                        My.Computer.Registry.SetValue(strThisExecutionKey, "AllowHotkeyOff", objOLdOnOffState)
                        booAllowHotkeyOff = objOLdOnOffState
                        keySoftware.DeleteValue("AllowSpaceBarOff", True)
                        keySoftware.Close()

                    End If

                    'Remove all soak data...just too complicated to update!
                    Dim strCurrentFiles() As String
                    Dim strFileBeingDeleted As String
                    ' Deletes every file in the Logs folder whose name contains SoakLog. If the
                    ' folder is missing, GetFiles throws before the stored version is rewritten,
                    ' so the migration runs again on the next start.
                    strCurrentFiles = System.IO.Directory.GetFiles(strApplicationFileFolder & "\Logs\", "*SoakLog*.*")
                    For Each strFileBeingDeleted In strCurrentFiles
                        System.IO.File.Delete(strFileBeingDeleted)
                    Next


                Case Is <= 210
                    If Not My.Computer.Registry.GetValue(strThisExecutionKey, "AllowSpaceBarOff", Nothing) Is Nothing Then

                        Dim keySoftware As RegistryKey
                        Dim objOLdOnOffState As Boolean

                        keySoftware = My.Computer.Registry.CurrentUser.OpenSubKey(BrandString.SoftwareSubKey & clsLaserSpec.strSerialNumber & "\Config", True)
                        objOLdOnOffState = keySoftware.GetValue("AllowSpaceBarOff") 'get the current property
                        My.Computer.Registry.SetValue(strThisExecutionKey, "AllowHotkeyOff", objOLdOnOffState)
                        booAllowHotkeyOff = objOLdOnOffState
                        keySoftware.DeleteValue("AllowSpaceBarOff", True)
                        keySoftware.Close()

                    End If

                    'Remove all soak data...just too complicated to update!
                    Dim strCurrentFiles() As String
                    Dim strFileBeingDeleted As String
                    strCurrentFiles = System.IO.Directory.GetFiles(strApplicationFileFolder & "\Logs\", "*SoakLog*.*")
                    For Each strFileBeingDeleted In strCurrentFiles
                        System.IO.File.Delete(strFileBeingDeleted)
                    Next

                ' Stored versions from 211 to 240 only lose soak data. Versions above 240 match no
                ' case and need no migration.
                Case Is <= 240
                    'Remove all soak data...just too complicated to update!
                    Dim strCurrentFiles() As String
                    Dim strFileBeingDeleted As String
                    strCurrentFiles = System.IO.Directory.GetFiles(strApplicationFileFolder & "\Logs\", "*SoakLog*.*")
                    For Each strFileBeingDeleted In strCurrentFiles
                        System.IO.File.Delete(strFileBeingDeleted)
                    Next

            End Select

        End If

        ' The running version is always written back, so each migration runs once per version
        ' change.
        My.Computer.Registry.SetValue(strThisExecutionKey, "CurrentMajorVersion", My.Application.Info.Version.Major)
        My.Computer.Registry.SetValue(strThisExecutionKey, "CurrentMinorVersion", My.Application.Info.Version.Minor)
        My.Computer.Registry.SetValue(strThisExecutionKey, "CurrentRevisionVersion", My.Application.Info.Version.Revision)


    End Sub
    ''--- Open new laser type and initialize system.
    '''--- Check if multiple instace
    Public Sub OpenNewLaserType(ByVal multipleInstances As Boolean)


        ' Opens the five per-laser logs and traps event 1 and system event 1, plus event 310 when
        ' the simulator is on. An exception at any step skips the remaining steps, but the
        ' registry settings below are still loaded and setup is still marked done.
        Try
            OpenAlarmLog(strLaserName)
            OpenWarningLog(strLaserName)
            OpenEventLog(strLaserName)
            OpenAlarmDataLog(strLaserName)
            OpenMaintLog(strLaserName)
            shoEventNum = 1
            TrapEvents()
            shoSystemEventNum = 1
            TrapSystemEvents()
            If booSimulatorOn Then
                shoEventNum = 310
                TrapEvents()
            End If

        Catch ex As Exception
            'just carry one - probab;y not setting reg key good enough
        End Try

        ' Seeds each setting only where the current key lacks it, so values the user already has
        ' are kept. The reads below pass the same defaults in case a value is still absent.
        SetRegistryValues("DataDisplay", "Power")
        SetRegistryValues("WattsDisplayDecimalPlace", "0")
        SetRegistryValues("JoulesDisplayDecimalPlace", "2")
        SetRegistryValues("DiodesHaveBeenCalibrated", False)
        SetRegistryValues("LastDiodeCalibrationDate", Date.Today)
        SetRegistryValues("DiodeCalibrationWarningEnabled", False)
        SetRegistryValues("DaysAllowedBetweenDiodeCalibrations", 180)
        SetRegistryValues("ScannerFitted", False)

        strDataDisplay = My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "DataDisplay", "Power")
        strWattsDisplayDecimalPlace = My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "WattsDisplayDecimalPlace", "0")
        strJoulesDisplayDecimalPlace = My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "JoulesDisplayDecimalPlace", "2")
        booDiodesHaveBeenCalibrated = My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "DiodesHaveBeenCalibrated", False)
        Try
            ' The date was written through a plain object SetValue and comes back as its string
            ' form. Converting that string to a Date can throw, and the Catch falls back to today.
            datLastDiodeCalibrationDate = My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "LastDiodeCalibrationDate", Date.Today)
        Catch
            datLastDiodeCalibrationDate = Date.Today
        End Try
        booDiodeCalibrationWarningEnabled = My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "DiodeCalibrationWarningEnabled", False)
        intDaysAllowedBetweenDiodeCalibrations = My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "DaysAllowedBetweenDiodeCalibrations", 180)
        booScannerFitted = My.Computer.Registry.GetValue(BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config", "ScannerFitted", False)

        ' Set last so that ShutDown only closes logs for a session that reached this point.
        booLaserSetUpDone = True
    End Sub

    ''' <summary>
    ''' Fills a missing value in the current key from the legacy key if the legacy key has it,
    ''' otherwise from defaultValue. An existing current value is never overwritten. For example, if
    ''' DaysAllowedBetweenDiodeCalibrations is absent from both keys, 180 is written.
    ''' </summary>
    Private Sub SetRegistryValues(ByVal parameterName As String, ByVal defaultValue As Object)
        Dim strThisExecutionKey As String = BrandString.BaseCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config"
        Dim strLegacyKey As String = BrandString.BaseLegacyCurrentUserKey & clsLaserSpec.strSerialNumber & "\Config"

        If My.Computer.Registry.GetValue(strThisExecutionKey, parameterName, Nothing) Is Nothing Then
            If My.Computer.Registry.GetValue(strLegacyKey, parameterName, Nothing) Is Nothing Then
                My.Computer.Registry.SetValue(strThisExecutionKey, parameterName, defaultValue)
            Else
                My.Computer.Registry.SetValue(strThisExecutionKey, parameterName, My.Computer.Registry.GetValue(strLegacyKey, parameterName, defaultValue))
            End If
        End If
    End Sub

End Module
